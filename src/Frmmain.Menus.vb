Option Compare Text

Imports System.Timers
Imports System.Threading
Imports System.ComponentModel
Imports MFGRD
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32
Imports System.Xml
Imports System.IO

Partial Public Class Frmmain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the first selected row is used. Column 0 holds a 1-based task number, so subtracting 1
    ''' gives the tipsclass index passed to SetFrmsetSetting, while Lvwnum keeps the row's list
    ''' position. CInt throws if that cell is not numeric.
    ''' </summary>
    Private Sub Lvw_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lvw.MouseDoubleClick
        If e.Button = System.Windows.Forms.MouseButtons.Left Then '双击左键弹出设置窗体
            If Lvw.SelectedItems.Count > 0 Then
                Lvwnum = Lvw.SelectedItems(0).Index
                SetFrmsetSetting(CInt(Lvw.Items(Lvwnum).SubItems(0).Text) - 1)

            End If
        End If
    End Sub

    Private Sub Lvw_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lvw.SelectedIndexChanged
    End Sub

    Private Sub 检查更新ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 检查更新ToolStripMenuItem.Click
        Dim SiteUrl As String = "http://software.example/"
        If SiteUrl <> "" Then
            DownUpdateFile("Update/UpdateVer.xml", -1) '下载更新文件
        End If
        ' Only the presence of the file under TempPath decides which branch runs, whatever the
        ' download call did.
        If FileTrue(TempPath & "Update/UpdateVer.xml") = False Then
            MessageBox.Show("对不起,更新的配置文件未找到!")
        Else
            ' 更新文件的内容
            UpDateXml.Load(TempPath & "Update/UpdateVer.xml")
            ' Takes the text of the first /Xml/Ver node. If the document has none, Item(0) is
            ' Nothing and reading InnerText throws.
            Dim strNewVer As String = UpDateXml.SelectNodes("/Xml/Ver").Item(0).InnerText
            ' 删除下载的xml文件
            delFile(TempPath & "Update/UpdateVer.xml")
            If strNewVer <> "" Then
                ' The update is offered only when GetVersion ranks the running ProductVersion
                ' below the downloaded one; an equal version reports up to date.
                If GetVersion(Application.ProductVersion) < GetVersion(strNewVer) Then

                    If MessageBox.Show("发现新的版本，还请点击下载！", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                        ' The installer name joins the first three characters of the version with
                        ' its fifth character. For example, "1.0.8" gives "1.0" & "8", so the file
                        ' is "Easyintimer1.08.exe". A version shorter than five characters makes
                        ' Substring throw.
                        Control.OpenExeOrFile(SiteUrl & "Easyintimer" & strNewVer.Substring(0, 3) & strNewVer.Substring(4, 1) & ".exe", "")
                    End If
                Else
                    MsgBox("已是最新版本")
                End If
            Else
                MessageBox.Show("对不起,未能获取最新版本信息!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps a visible Frmset docked 20 pixels below the main form's top and against its right
    ''' edge. A 5-pixel gap is added when the OS version string contains "6.1", because InStr
    ''' returns the match position and any nonzero position counts as True.
    ''' </summary>
    Private Sub Frmmain_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        If Frmset.Visible Then
            If InStr(osVer.VersionString, "6.1") Then
                Frmset.Top = Top + 20
                Frmset.Left = Left + Width + 5
            Else
                Frmset.Top = Top + 20
                Frmset.Left = Left + Width
            End If


        End If
    End Sub

    ''' <summary>
    ''' One paused row in the selection makes the menu and button offer resume for the whole
    ''' selection. BtnPause gets a caption containing 提醒 here, which routes its next click to
    ''' TSMpause_Click rather than the operation handler.
    ''' </summary>
    Private Sub Lvw_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lvw.MouseClick
        Dim i As Integer
        Dim ispaused As Boolean = False
        If Lvw.SelectedItems.Count >= 1 Then
            For i = 0 To Lvw.SelectedItems.Count - 1

                If Lvw.SelectedItems(i).SubItems(3).Text = "暂停" Then
                    ispaused = True
                    Exit For
                End If

            Next
            If ispaused = True Then
                TSMpause.Text = "开启提醒"
                BtnPause.Text = "开启提醒"
            Else
                TSMpause.Text = "暂停提醒"
                BtnPause.Text = "暂停提醒"
            End If
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Right Then

            CMSLvw.Show()
        End If
    End Sub

    Private Sub TSMdel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMdel.Click
        If Lvw.SelectedItems.Count > 0 Then


            Dim num As Integer
            ' Rows are removed from the last selected index down, because each Remove shrinks
            ' SelectedItems and shifts later positions. Counting upward would skip rows and run
            ' past the end.
            For num = Lvw.SelectedItems.Count - 1 To 0 Step -1 '删除该selectItem
                Lvw.SelectedItems(num).Remove()
            Next

            ' Saving and reloading happen once, after every selected row is gone, through the
            ' parameterless WriteINI, then readSettingInI, then readini.
            WriteINI()
            readSettingInI()
            readini()
            Frmset.Visible = False
        Else
            MsgBox("未选择需要删除的提醒！")
        End If
    End Sub

    Private Sub TSMnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMnew.Click
        ' Frmset is closed before setup, so the Show below opens a newly created default instance.
        Frmset.Close()
        ' The first argument is False for reminders here and True in the operation handlers. isnew
        ' is set before Show is called.
        setfrmset.setLbltype1(False, "定时打开")
        isnew = True
        Frmset.Show()

    End Sub

    Private Sub TSMchange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMchange.Click
        If Lvw.SelectedItems.Count > 0 Then
            Lvwnum = Lvw.SelectedItems(0).Index
            ' Same lookup as the double-click handler: the first selected row, with its column 0
            ' number minus 1 as the index.
            SetFrmsetSetting(CInt(Lvw.Items(Lvwnum).SubItems(0).Text) - 1)

        Else
            MsgBox("未选择需要修改的提醒！")
        End If

    End Sub
    Private Sub TSMpause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMpause.Click
        Dim i As Integer
        If Lvw.SelectedItems.Count > 0 Then

            ' The caption is the toggle. 暂停提醒 pauses every selected row, any other caption resumes
            ' them, and the caption flips to the other value afterward.
            If TSMpause.Text = "暂停提醒" Then
                For i = 0 To Lvw.SelectedItems.Count - 1
                    tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).isvalid = "暂停"
                    Lvw.SelectedItems(i).SubItems(3).Text = tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).isvalid
                    ' Each row writes isvalid to its own INI section, "tips" plus the trimmed
                    ' number (for example "tips3"), in the file at setfrmset.path.
                    WriteINI("tips" & Trim(Lvw.SelectedItems(i).SubItems(0).Text), "isvalid", tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).isvalid, setfrmset.path)
                Next
                TSMpause.Text = "开启提醒"
            Else
                For i = 0 To Lvw.SelectedItems.Count - 1
                    ' Resume sets 有效 first, so the following checks against 暂停 always pass. Only
                    ' types 1 and 7 are then re-checked against the clock and may become 过期.
                    tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).isvalid = "有效" '判断过期与否
                    If tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).tipstype = 1 Then
                        If tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).isLunarCalendar Then
                            If tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).isvalid <> "暂停" Then
                                ' A lunar tipstime is split at its first space. The date part goes
                                ' through CtoGDay2, the time part gets ":00" for seconds, and
                                ' CDate parses the joined string. A Date.Compare result at or
                                ' below 0 means now or past, so the reminder resumes as 过期.
                                ' Without a space, InStr gives 0 and Substring(0, -1) throws.
                                If Date.Compare(CDate(FrmCalendar.Cdr.CtoGDay2(tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).tipstime.Substring(0, InStr(tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).tipstime, " ") - 1)) & " " & tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).tipstime.Substring(InStr(tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).tipstime, " ")) & ":00"), Now) <= 0 Then
                                    tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).isvalid = "过期"
                                Else
                                    tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).isvalid = "有效"
                                End If
                            End If
                        Else
                            If tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).isvalid <> "暂停" Then
                                ' A plain tipstime is parsed whole by CDate, and a moment equal to
                                ' Now already counts as expired.
                                If Date.Compare(CDate(tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).tipstime), Now) <= 0 Then
                                    tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).isvalid = "过期"
                                Else
                                    tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).isvalid = "有效"
                                End If
                            End If

                        End If
                    End If
                    If tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).tipstype = 7 Then
                        If tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).isvalid <> "暂停" Then
                            ' For type 7 the decision is left to Type7isvalid, and a True result
                            ' means 过期.
                            If Type7isvalid(tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).tipstime) Then
                                tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).isvalid = "过期"
                            Else
                                tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).isvalid = "有效"
                            End If


                        End If

                    End If
                    ' The cell and the INI entry are written only after the final state is
                    ' settled, so the list, tipsclass and the file agree.
                    Lvw.SelectedItems(i).SubItems(3).Text = tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).isvalid
                    WriteINI("tips" & Trim(Lvw.SelectedItems(i).SubItems(0).Text), "isvalid", tipsclass(CInt(Lvw.SelectedItems(i).Text) - 1).isvalid, setfrmset.path)
                Next
                TSMpause.Text = "暂停提醒"
            End If

            ' BtnPause copies the menu caption, which keeps its 提醒 text so BtnPause_Click keeps
            ' routing to this handler.
            BtnPause.Text = TSMpause.Text

        Else
            MsgBox("未选择需要暂停的提醒！")
        End If
    End Sub
    Private Sub Btnabout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnabout.Click
        ' BtnNew is set first and its Visible value is copied to the other five, so all six action
        ' buttons hide together.
        BtnNew.Visible = False
        BtnDel.Visible = BtnNew.Visible
        BtnChange.Visible = BtnNew.Visible
        BtnPause.Visible = BtnNew.Visible
        BtnBackup.Visible = BtnNew.Visible
        BtnLead.Visible = BtnNew.Visible
        ' The navigation buttons are restacked top to bottom, each placed below the one just
        ' moved, so the order of these three lines matters.
        BtnOperation.Top = Btntips.Top + Btntips.Height
        BtnSetting.Top = BtnOperation.Top + BtnOperation.Height
        Btnabout.Top = BtnSetting.Top + BtnSetting.Height
        Frmabout.Show()

    End Sub
    Private Sub Btntips_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btntips.Click
        Lvw.Visible = True
        LvwOperation.Visible = False
        PnlSetting.Visible = False

        istipsLvwChoose = True
        If Frmabout.Visible = True Then
            Frmabout.Visible = False
        End If
        If Frmset.Visible = True Then
            Frmset.Visible = False
        End If
        If istipsLvwChoose = False Then
            Frmset.Visible = False
        End If
        ' The menu under Btntips gets the 提醒 title and True, while BtnOperation_Click passes 操作
        ' and False.
        ShowHideMenu("提醒", Btntips.Top + Btntips.Height, True)
    End Sub

    Private Sub PicMin_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicMin.MouseMove
        ' Hovering grows the icon from 16 to 17 pixels, and MouseLeave restores 16.
        PicMin.Width = 17
        PicMin.Height = 17
    End Sub

    Private Sub PicMin_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicMin.MouseLeave
        PicMin.Width = 16
        PicMin.Height = 16
    End Sub

    Private Sub Lvw_DrawColumnHeader(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewColumnHeaderEventArgs) Handles Lvw.DrawColumnHeader
    End Sub

    Private Sub Lvw_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewItemEventArgs) Handles Lvw.DrawItem

    End Sub

    Private Sub Lvw_DrawSubItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewSubItemEventArgs) Handles Lvw.DrawSubItem
    End Sub

    Private Sub 访问官网ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 访问官网ToolStripMenuItem.Click
        System.Diagnostics.Process.Start("http://www.software.example")
    End Sub

    Private Sub 关于软件ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关于软件ToolStripMenuItem.Click
        Frmabout.Show()

    End Sub

    Private Sub Picmenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picmenu.Click
        ' Opening the menu from Picmenu shows item 0 and hides item 2. A right click on the tray
        ' icon makes item 2 visible again.
        CMS.Items(0).Visible = True
        CMS.Items(2).Visible = False
        CMS.Show(Cursor.Position)

    End Sub

    Private Sub Picmenu_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Picmenu.MouseMove
        Picmenu.Width = 17
        Picmenu.Height = 17
    End Sub

    Private Sub Picmenu_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Picmenu.MouseLeave
        Picmenu.Width = 16
        Picmenu.Height = 16
    End Sub

    Private Sub BtnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSetting.Click
        ' Switches to the settings panel with both lists hidden, then restacks the buttons as
        ' Btnabout_Click does.
        PnlSetting.Visible = True
        Lvw.Visible = False
        LvwOperation.Visible = False
        If Frmabout.Visible = True Then
            Frmabout.Visible = False
        End If
        BtnNew.Visible = False
        BtnDel.Visible = BtnNew.Visible
        BtnChange.Visible = BtnNew.Visible
        BtnPause.Visible = BtnNew.Visible
        BtnBackup.Visible = BtnNew.Visible
        BtnLead.Visible = BtnNew.Visible
        BtnOperation.Top = Btntips.Top + Btntips.Height
        BtnSetting.Top = BtnOperation.Top + BtnOperation.Height
        Btnabout.Top = BtnSetting.Top + BtnSetting.Height
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        BtnSetting_Click(sender, e)
    End Sub

    Private Sub CbTipStartPosition_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbTipStartPosition.SelectedIndexChanged
        Dim CurPath As String = Application.StartupPath + "\setting.ini"
        Dim SettingFile As IO.FileInfo = New IO.FileInfo(CurPath)
        If SettingFile.Exists Then
            ' The stored value is SelectedIndex + 1, so the first entry is saved as "1" and no
            ' selection as "0". Trim turns the number into text.
            WriteINI("Options", "TipStartPosition", Trim(CbTipStartPosition.SelectedIndex + 1), CurPath)
        Else
            WriteINI("Options", "TipStartPosition", Trim(CbTipStartPosition.SelectedIndex + 1), CurPath)
        End If
    End Sub

    Private Sub CbTipStartPosition_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbTipStartPosition.KeyPress
        ' Marking every key press as handled blocks typing, so the position changes only through
        ' the drop-down list.
        e.Handled = True
    End Sub

    Private Sub 提醒ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 提醒ToolStripMenuItem1.Click
        ' Unlike TSMnew_Click, this passes an empty caption and does not close Frmset first. The
        ' main form is shown before Frmset.
        setfrmset.setLbltype1(False, "")
        isnew = True
        Me.Show()
        Frmset.Show()
    End Sub

    Private Sub ChkAutoload_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAutoload.CheckedChanged
        If ChkAutoload.Checked Then
            ' Autostart is a value named after ProductName under the machine-wide Run key,
            ' pointing at the exe in the startup folder.
            Dim RegLocalMachine As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
            ' From here on, errors are skipped. If the key cannot be opened or written, the INI
            ' flag and mnuAutoStart are still updated.
            On Error Resume Next
            RegLocalMachine.SetValue(Application.ProductName, Application.StartupPath & "\" & System.Windows.Forms.Application.ProductName & ".exe")
            RegLocalMachine.Close()
            WriteINI("Options", "Autostart", "1", Application.StartupPath & "\setting.ini")
        Else
            Dim RegLocalMachine As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
            On Error Resume Next
            RegLocalMachine.DeleteValue(Application.ProductName)
            RegLocalMachine.Close()
            WriteINI("Options", "Autostart", "0", Application.StartupPath & "\setting.ini")
        End If
        mnuAutoStart.Checked = ChkAutoload.Checked
    End Sub

    Private Sub Chkoldtips_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chkoldtips.CheckedChanged
        If Chkoldtips.Checked Then
            ' Stored as "1" or "0" in the Options section of setting.ini.
            WriteINI("Options", "oldtips", "1", Application.StartupPath & "\setting.ini")
        Else
            WriteINI("Options", "oldtips", "0", Application.StartupPath & "\setting.ini")
        End If
    End Sub

    Private Sub TimerMusic_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMusic.Tick
        Dim str As String
        ' A 256-character buffer of null characters receives the MCI status reply for the mp3
        ' alias.
        str = StrDup(256, Chr(0))
        mciSendString("status mp3 mode", str, Len(str), 0)
        ' When playback has stopped, the alias is closed, reopened on CmusicName and played again,
        ' so the track loops for as long as this timer runs.
        If InStr(str, "stopped") Then
            mciSendString("close mp3", Nothing, 0, Nothing)
            mciSendString("open " & CmusicName & " alias mp3", Nothing, 0, Nothing)
            mciSendString("Play mp3", Nothing, 0, Nothing)
        End If
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
    End Sub

    Private Sub TSMBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMBackup.Click
        Dim FileName As String

        If tipsclass(0).name <> "$&NoOneTipsNow&$" Then
            SFD.Filter = "eit|*.eit"
            SFD.FileName = ""
            If SFD.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                FileName = SFD.FileName
                File.Copy(Application.StartupPath + "\remind.eit", FileName, True)
                If File.Exists(FileName) Then
                    MsgBox("备份成功")
                End If
            End If
        Else
            MsgBox("无提醒及操作可备份！")
        End If
    End Sub

    Private Sub TSMLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMLoad.Click
        FD.Filter = "eit|*.eit"
        If FD.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            If FD.FileName <> "" Then
                Loadtips(FD.FileName)
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        Try
            ' The menu check is the do-not-disturb flag. While it is checked, Timer is disabled
            ' and TimerNodisturb runs; unchecking reverses both.
            ToolStripMenuItem6.Checked = Not (ToolStripMenuItem6.Checked)
            Timer.Enabled = Not (ToolStripMenuItem6.Checked)
            TimerNodisturb.Enabled = ToolStripMenuItem6.Checked
            If Not ToolStripMenuItem6.Checked Then
                LblSoftName.Text = "Easyintimer(轻松记)1.07"

                NotifyIcon1.Icon = Frmabout.Icon


            Else
                LblSoftName.Text = "Easyintimer(轻松记)1.07(免打扰模式中)"

                NotifyIcon1.Icon = FrmCalendar.Icon


            End If
            ' The tray tooltip copies the label set just above, and the blinking timer does not
            ' change it.
            NotifyIcon1.Text = LblSoftName.Text
        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try

    End Sub

    Private Sub TimerNodisturb_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerNodisturb.Tick
        ' This comparison uses a fullwidth closing bracket, while ToolStripMenuItem6_Click sets an
        ' ASCII one. The first tick therefore switches to the fullwidth text, and the label then
        ' alternates between that text and the plain name.
        If LblSoftName.Text = "Easyintimer(轻松记)1.07(免打扰模式中）" Then
            LblSoftName.Text = "Easyintimer(轻松记)1.07"
        Else
            LblSoftName.Text = "Easyintimer(轻松记)1.07(免打扰模式中）"




        End If
    End Sub

    Private Sub CMS_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CMS.Opening

    End Sub

    Private Sub NotifyIcon1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseClick
        ' Only a right click changes the menu here; Picmenu_Click hides item 2 again.
        If e.Button = Windows.Forms.MouseButtons.Right Then CMS.Items(2).Visible = True
    End Sub

    Private Sub Lvw_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lvw.EnabledChanged
    End Sub

    Private Sub 帮助ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 帮助ToolStripMenuItem.Click

        Try
            ' help.chm is opened from the startup folder, and any failure to start it shows the
            ' not-found message.
            System.Diagnostics.Process.Start(Application.StartupPath + "\help.chm")

        Catch Ex As Exception
            MsgBox("找不到帮助文件!")
        End Try

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Forced reboot: with force True, ExitWindows adds 4 to the Reboot value.
        Control.ExitWindows(SystemManager.RestartOptions.Reboot, True)
    End Sub

    Private Sub BtnOperation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOperation.Click
        Lvw.Visible = False
        PnlSetting.Visible = False
        LvwOperation.Visible = True
        ' istipsLvwChoose is False while the operation list is shown, the reverse of
        ' Btntips_Click.
        istipsLvwChoose = False
        If Frmabout.Visible = True Then
            Frmabout.Visible = False
        End If

        If Frmset.Visible = True Then
            Frmset.Visible = False
        End If
        If istipsLvwChoose = True Then
            Frmset.Visible = False
        End If

        ' The menu is placed below BtnOperation, one button lower than the reminder menu.
        ShowHideMenu("操作", Btntips.Top + Btntips.Height + BtnOperation.Height, False)
    End Sub

    Private Sub TSMNewOperation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMNewOperation.Click
        Frmset.Close()
        ' True selects the operation form, as TSMOP_Click also does.
        setfrmset.setLbltype1(True, "定时打开")
        isnew = True
        Frmset.Show()
    End Sub


    Private Sub LVwOperation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LvwOperation.SelectedIndexChanged
    End Sub

    Private Sub LVwOperation_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LvwOperation.MouseDoubleClick
        If e.Button = System.Windows.Forms.MouseButtons.Left Then '双击左键弹出设置窗体
            If LvwOperation.SelectedItems.Count > 0 Then
                ' lvwopnum keeps the operation list's row position, separate from the Lvwnum used
                ' by the reminder list.
                lvwopnum = LvwOperation.SelectedItems(0).Index
                SetFrmsetSetting(CInt(LvwOperation.Items(lvwopnum).SubItems(0).Text) - 1)
            End If
        End If
    End Sub


    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmTipsEarly.Visible = True
    End Sub

    Private Sub TSMOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMOP.Click
        Frmset.Close()
        setfrmset.setLbltype1(True, "定时打开")
        isnew = True
        Frmset.Show()

    End Sub

    Private Sub TSMChangeOperation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMChangeOperation.Click
        If LvwOperation.SelectedItems.Count > 0 Then
            lvwopnum = LvwOperation.SelectedItems(0).Index
            SetFrmsetSetting(CInt(LvwOperation.Items(lvwopnum).SubItems(0).Text) - 1)
        Else
            MsgBox("未选择需要修改的操作！")
        End If
    End Sub

    Private Sub TSMDelOperation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMDelOperation.Click
        If LvwOperation.SelectedItems.Count > 0 Then

            Dim num As Integer
            ' Removes from the last selected row down so that SelectedItems indices stay valid,
            ' then saves and reloads in the same order as TSMdel_Click.
            For num = LvwOperation.SelectedItems.Count - 1 To 0 Step -1 '删除该selectItem
                LvwOperation.SelectedItems(num).Remove()
            Next
            WriteINI()
            readSettingInI()
            readini()
            Frmset.Visible = False
        Else
            MsgBox("未选择需要删除的操作！")
        End If
    End Sub

End Class
