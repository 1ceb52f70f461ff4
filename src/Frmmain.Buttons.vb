' Event handlers for the main form's operation list and its shared toolbar buttons. Each toolbar
' button reads its own caption to decide whether to forward to the reminder handler or the
' operation handler, so the captions act as mode state. Pausing or resuming operations edits the
' matching tipsclass entry, shows its state in column 3 of LvwOperation and writes it to the
' settings file at setfrmset.path through WriteINI. The TSMPauseOperation caption, set on mouse
' click, decides which way the next toggle goes. Option Compare Text makes every = and InStr
' string test here case-insensitive.
Option Compare Text
Imports System.Media
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.ComponentModel
Imports System.IO.Ports
Imports System.IO
Partial Public Class Frmmain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles the selected operations between paused ("暂停") and active. Each row's Text is a
    ''' 1-based number, so row "3" maps to tipsclass(2). Nothing happens except a message box when
    ''' no row is selected.
    ''' </summary>
    Private Sub TSMPauseOperation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMPauseOperation.Click
        If LvwOperation.SelectedItems.Count > 0 Then
            ' The menu caption, not each row's own state, picks the direction, so every selected
            ' row gets the same action.
            If (TSMPauseOperation.Text = "暂停操作") Then
                For i As Integer = 0 To LvwOperation.SelectedItems.Count - 1
                    tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).isvalid = "暂停"
                    LvwOperation.SelectedItems(i).SubItems(3).Text = tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).isvalid
                    ' Persists the new state under the "tips" plus row-number entry so it survives
                    ' a restart.
                    WriteINI("tips" & Trim(LvwOperation.SelectedItems(i).SubItems(0).Text), "isvalid", tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).isvalid, setfrmset.path)
                Next
                ' Flips the caption so the next click resumes what was just paused.
                TSMPauseOperation.Text = "开启操作"
            Else
                ' Resuming does not just mark rows valid: types 1 and 7 are re-checked against the
                ' current time and may come back as expired ("过期").
                For i As Integer = 0 To LvwOperation.SelectedItems.Count - 1
                    tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).isvalid = "有效"
                    ' Type 1 entries carry a single fire time in tipstime, stored either as a
                    ' lunar date or as a plain date-time.
                    If tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).tipstype = 1 Then
                        If tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).isLunarCalendar = True Then
                            If tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).isvalid <> "暂停" Then
                                ' tipstime must contain a space. Because InStr is 1-based,
                                ' Substring(0, InStr - 1) takes the lunar date before the space,
                                ' and Substring(InStr) takes the time after it. The lunar part is
                                ' converted to a Gregorian day by CtoGDay2 and formatted as
                                ' yyyy/MM/dd, then the time plus ":00" is appended, so "08:30"
                                ' becomes "08:30:00" before the text is compared with Now.
                                If FrmCalendar.Cdr.CtoGDay2(tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).tipstime.Substring(0, InStr(tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).tipstime, " ") - 1)).ToString("yyyy/MM/dd") & " " & tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).tipstime.Substring(InStr(tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).tipstime, " ")) & ":00" <= Now Then
                                    tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).isvalid = "过期"
                                Else
                                    tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).isvalid = "有效"
                                End If
                            End If
                        Else
                            If tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).isvalid <> "暂停" Then
                                ' Non-lunar type 1 times are compared with Now directly; a time at
                                ' or before now counts as expired.
                                If tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).tipstime <= Now Then
                                    tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).isvalid = "过期"
                                Else
                                    tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).isvalid = "有效"
                                End If
                            End If
                        End If

                    End If
                    ' For type 7 the check is delegated to Type7isvalid, and a True result marks
                    ' the entry expired.
                    If tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).tipstype = 7 Then
                        If tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).isvalid <> "暂停" Then
                            If Type7isvalid(tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).tipstime) Then
                                tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).isvalid = "过期"
                            Else
                                tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).isvalid = "有效"
                            End If
                        End If
                    End If
                    ' The recomputed state is shown in the list and persisted, the same way as the
                    ' pause branch.
                    LvwOperation.SelectedItems(i).SubItems(3).Text = tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).isvalid
                    WriteINI("tips" & Trim(LvwOperation.SelectedItems(i).SubItems(0).Text), "isvalid", tipsclass(CInt(LvwOperation.SelectedItems(i).Text) - 1).isvalid, setfrmset.path)
                Next
                TSMPauseOperation.Text = "暂停操作"
            End If

            ' BtnPause always mirrors the menu caption, so the toolbar and the context menu stay
            ' in step.
            BtnPause.Text = TSMPauseOperation.Text
        Else
            MsgBox("未选择需要暂停的操作！")
        End If
    End Sub

    Private Sub LvwOperation_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LvwOperation.MouseClick
        ' Sets the pause caption from the selection: if any selected row shows paused, the next
        ' toggle resumes all selected rows; otherwise it pauses them.
        If LvwOperation.SelectedItems.Count >= 1 Then
            Dim i As Integer
            Dim ispaused As Boolean = False
            For i = 0 To LvwOperation.SelectedItems.Count - 1
                If LvwOperation.SelectedItems(i).SubItems(3).Text = "暂停" Then
                    ispaused = True
                    Exit For
                End If
            Next
            If ispaused = True Then
                TSMPauseOperation.Text = "开启操作"
            Else
                TSMPauseOperation.Text = "暂停操作"
            End If
            BtnPause.Text = TSMPauseOperation.Text
        End If
        ' The context menu is shown on right-click after the caption is updated, so its pause
        ' entry already reads correctly.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            CMSLvw.Show()
        End If
    End Sub

    Private Sub TSMBackupOperation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMBackupOperation.Click
        ' The first tipsclass entry carrying the marker name means no entries exist, so there is
        ' nothing to back up.
        If tipsclass(0).name = "$&NoOneTipsNow&$" = False Then
            SFD.Filter = "eit|*.eit"
            SFD.FileName = ""
            If SFD.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
                ' Backup copies remind.eit from the startup folder to the chosen path, overwriting
                ' any existing file there.
                File.Copy(Application.StartupPath & "\remind.eit", SFD.FileName, True)
                ' Success is reported only when the destination file exists after the copy.
                If File.Exists(SFD.FileName) Then
                    MsgBox("备份成功")
                End If
            End If
        Else
            MsgBox("无提醒及操作可备份！")
        End If
    End Sub

    Private Sub TSMLoadOperation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMLoadOperation.Click
        FD.Filter = "eit|*.eit"
        If FD.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
            If FD.FileName <> "" Then
                ' The chosen .eit file is handed to Loadtips; an empty file name is skipped.
                Loadtips(FD.FileName)
            End If
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Opens both tip windows together.
        Frmtips.Show()
        FrmTipsEarly.Show()
    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        ' These toolbar handlers route by exact caption: the reminder caption calls the reminder
        ' menu handler, and any other caption calls the operation handler.
        If BtnNew.Text = "新建提醒" Then
            TSMnew_Click(Me, New System.EventArgs)
        Else
            TSMNewOperation_Click(Me, New System.EventArgs)
        End If
    End Sub

    Private Sub BtnNew_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.MouseEnter
        ' New Font(font, style) replaces the whole style, so leaving the button resets it to
        ' Regular and also clears any other style it had.
        BtnNew.Font = New Font(BtnNew.Font, FontStyle.Underline)
    End Sub

    Private Sub BtnNew_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.MouseLeave
        BtnNew.Font = New Font(BtnNew.Font, FontStyle.Regular)
    End Sub

    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        If BtnDel.Text = "删除提醒" Then
            TSMdel_Click(Me, New System.EventArgs)
        Else
            TSMDelOperation_Click(Me, New System.EventArgs)
        End If
    End Sub

    Private Sub BtnDel_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.MouseEnter
        BtnDel.Font = New Font(BtnDel.Font, FontStyle.Underline)
    End Sub

    Private Sub BtnDel_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.MouseLeave
        BtnDel.Font = New Font(BtnDel.Font, FontStyle.Regular)
    End Sub

    Private Sub BtnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChange.Click
        If BtnChange.Text = "修改提醒" Then
            TSMchange_Click(Me, New System.EventArgs)
        Else
            TSMChangeOperation_Click(Me, New System.EventArgs)
        End If
    End Sub

    Private Sub BtnChange_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChange.MouseEnter
        BtnChange.Font = New Font(BtnChange.Font, FontStyle.Underline)
    End Sub

    Private Sub BtnChange_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChange.MouseLeave
        BtnChange.Font = New Font(BtnChange.Font, FontStyle.Regular)
    End Sub

    Private Sub BtnPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPause.Click
        ' Unlike the other buttons, pause routes by substring, because its caption alternates
        ' between a pause form and a resume form for each mode.
        If InStr(BtnPause.Text, "提醒") Then
            TSMpause_Click(Me, New System.EventArgs)
        Else
            TSMPauseOperation_Click(Me, New System.EventArgs)
        End If
    End Sub

    Private Sub BtnPause_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPause.MouseEnter
        BtnPause.Font = New Font(BtnPause.Font, FontStyle.Underline)
    End Sub

    Private Sub BtnPause_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPause.MouseLeave
        BtnPause.Font = New Font(BtnPause.Font, FontStyle.Regular)
    End Sub

    Private Sub BtnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBackup.Click
        If BtnBackup.Text = "备份提醒" Then
            TSMBackup_Click(Me, New System.EventArgs)
        Else
            TSMBackupOperation_Click(Me, New System.EventArgs)
        End If
    End Sub

    Private Sub BtnBackup_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBackup.MouseEnter
        BtnBackup.Font = New Font(BtnBackup.Font, FontStyle.Underline)
    End Sub

    Private Sub BtnBackup_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBackup.MouseLeave
        BtnBackup.Font = New Font(BtnBackup.Font, FontStyle.Regular)
    End Sub

    Private Sub BtnLead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLead.Click
        If BtnLead.Text = "导入提醒" Then
            TSMLoad_Click(Me, New System.EventArgs)
        Else
            TSMLoadOperation_Click(Me, New System.EventArgs)
        End If
    End Sub

    Private Sub BtnLead_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLead.MouseEnter
        BtnLead.Font = New Font(BtnLead.Font, FontStyle.Underline)
    End Sub

    Private Sub BtnLead_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLead.MouseLeave
        BtnLead.Font = New Font(BtnLead.Font, FontStyle.Regular)
    End Sub

    Private Sub CMSLvw_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CMSLvw.Opening

    End Sub
    Private Sub Lvw_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lvw.MouseLeave

    End Sub
End Class
