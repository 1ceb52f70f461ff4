' Handles the events of a settings form that edits one reminder. Its parts are digit-only number
' boxes, a list of custom repeat rules, pop-up choice panels, a music preview, a lunar-date
' picker, a system-operation menu and the OK and cancel buttons. Adding, revising or deleting a
' row of LvwDefine ends with SyncType7Time, and a click on a row reads its sub-items back in the
' order the add wrote them. Pop-up panels open on label clicks and close on a click on any of four
' background panels. Option Compare Text makes the = and <> string tests, Select Case on text and
' InStr searches in this file ignore case.
Option Compare Text
Partial Public Class Frmset
    Inherits System.Windows.Forms.Form

    Private Sub TxtCircleDay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCircleDay.KeyPress
        ' Only digits and backspace get through; every other key is swallowed. All the
        ' number boxes below use the same filter.
        If (Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back) Then
        Else
            ' Setting Handled keeps the key from reaching the box; an allowed key passes through
            ' the empty Then branch untouched.
            e.Handled = True
        End If
    End Sub

    Private Sub TxtCircleHour_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCircleHour.TextChanged

    End Sub


    Private Sub TxtCircleMinute_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCircleMinute.TextChanged

    End Sub

    Private Sub TxtCircleHour_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCircleHour.KeyPress
        If (Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TxtCircleMinute_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCircleMinute.KeyPress
        If (Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back) Then
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Hover highlight: every mouse move over the label paints it in the caption color, and the
    ''' matching MouseLeave handler puts back SystemColors.Control. The same pair repeats for each
    ''' menu label further down.
    ''' </summary>
    Private Sub Lbltipstype_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lbltipstype.MouseMove
        Lbltipstype.BackColor = SystemColors.ActiveCaption
    End Sub

    Private Sub Lbltipstype_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbltipstype.MouseLeave
        Lbltipstype.BackColor = SystemColors.Control
    End Sub

    Private Sub Lblmusictype_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lblmusictype.MouseLeave
        Lblmusictype.BackColor = SystemColors.Control
    End Sub
    Private Sub Lblmusictype_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lblmusictype.MouseMove
        Lblmusictype.BackColor = SystemColors.ActiveCaption
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        getday()
    End Sub

    Private Sub Lbltipstype_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbltipstype.Click
        ' The type panel opens at a fixed left of 67. pnlset_MouseClick, Pnlmain_MouseClick,
        ' Pnlmusic_MouseClick and PnlOperation_MouseClick hide it again.
        Pnltype.Left = 67
        Pnltype.Visible = True
    End Sub

    Private Sub Lblmusictype_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lblmusictype.Click
        ' Same fixed left of 67 as the type panel, and the same four background-click handlers
        ' close it.
        Pnlmusictype.Left = 67
        Pnlmusictype.Visible = True
    End Sub

    Private Sub BtndefineAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtndefineAdd.Click
        ' Val reads an emptied box as 0. At least one of the three parts must be above zero;
        ' otherwise the rule is refused and focus goes back to the day box.
        If Val(TxtDefineCircleDay.Text) > 0 Or Val(TxtDefineCircleHour.Text) > 0 Or Val(TxtDefineCircleMinute.Text) > 0 Then
            Dim strCircleshow As String
            ' The typed text is kept as is and each part is dropped when Val gives 0. Day "2",
            ' hour "0" and minute "30" give "2天30分", and day "02" stays "02天". The parser in
            ' LvwDefine_MouseClick relies on this unit order.
            strCircleshow = (If(Val(TxtDefineCircleDay.Text) > 0, TxtDefineCircleDay.Text & "天", "") & If(Val(TxtDefineCircleHour.Text) > 0, TxtDefineCircleHour.Text & "时", "") & If(Val(TxtDefineCircleMinute.Text) > 0, TxtDefineCircleMinute.Text & "分", ""))
            Dim lvt As ListViewItem
            ' Column 0 gets the row count plus one at the moment of adding. BtndefineDel_Click
            ' does not renumber the rows that remain.
            lvt = LvwDefine.Items.Add(LvwDefine.Items.Count + 1)
            ' Sub-items 1 to 4 hold the repeat text, the time as 24-hour HH:mm (2:05 PM gives
            ' "14:05"), "是" or "否" from the remind check box, and the note text.
            ' BtndefineRevise_Click and LvwDefine_MouseClick use these same indexes.
            lvt.SubItems.AddRange(New String() {strCircleshow, DTTime.Value.ToString("HH:mm"), If(ChkDefineremind.Checked, "是", "否"), TxtDefinetext.Text})
            ' Add, revise and delete each end with this call, so a new way of changing LvwDefine
            ' should call it too.
            SyncType7Time()
        Else
            MsgBox("自定义持续时间中天数、小时数或分钟数为0！")
            TxtDefineCircleDay.Select()
        End If
    End Sub

    Private Sub TxtDefineCircleDay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDefineCircleDay.TextChanged

    End Sub

    Private Sub TxtDefineCircleDay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDefineCircleDay.KeyPress
        If (Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TxtDefineCircleHour_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDefineCircleHour.TextChanged

    End Sub

    Private Sub TxtDefineCircleHour_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDefineCircleHour.KeyPress
        If (Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TxtDefineCircleMinute_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDefineCircleMinute.TextChanged

    End Sub

    Private Sub TxtDefineCircleMinute_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDefineCircleMinute.KeyPress
        If (Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub BtndefineDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtndefineDel.Click
        ' With nothing selected, no row is removed and SyncType7Time is not called.
        If LvwDefine.SelectedItems Is Nothing OrElse LvwDefine.SelectedItems.Count <= 0 Then
        Else

            Dim i As Integer

            ' Removing an item shrinks SelectedItems, so the loop runs from the last index down to
            ' 0. With three rows selected it removes index 2, then 1, then 0, and each index stays
            ' valid; a forward loop would skip rows.
            For i = LvwDefine.SelectedItems.Count - 1 To 0 Step -1
                LvwDefine.SelectedItems(i).Remove()
            Next
            SyncType7Time()

        End If
    End Sub

    Private Sub Frmset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form opens 20 pixels below the top of Frmmain and just to its right.
        Top = Frmmain.Top + 20
        ' InStr finds "6.1" anywhere in the version string. When it does, a 5-pixel gap is left
        ' between the two forms; otherwise the edges touch.
        If InStr(osVer.VersionString, "6.1") <> 0 Then
            Left = Frmmain.Left + Frmmain.Width + 5
        Else
            Left = Frmmain.Left + Frmmain.Width
        End If
        CBChineseDay.AllowDrop = False
    End Sub

    Private Sub Btnplay_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnplay.Click
        ' The button caption itself is the play state. Each click flips it between the two
        ' captions and either starts or stops playback.
        If Btnplay.Text = "试听" Then
            Btnplay.Text = "停止"
            ' The result of sFileCopy is compared with the path in tmpfile. The old tmpfile goes
            ' to delFile only when the paths differ, so the file about to be played is never the
            ' one deleted. On first use tmpfile simply takes the new path.
            stmpfile = sFileCopy(CBmusic.Text)
            If tmpfile <> "" Then
                If tmpfile <> stmpfile Then
                    delFile(tmpfile)
                    tmpfile = stmpfile

                End If
            Else
                tmpfile = stmpfile
            End If

            ' Both branches leave tmpfile equal to stmpfile, so the freshly returned copy is what
            ' gets played.
            Playmusic(tmpfile)
        Else
            Btnplay.Text = "试听"
            playstop()
        End If
    End Sub

    Private Sub Btncancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btncancle.Click
        ' Hide keeps the form and every control value for the next time it is shown. Frmset_Closed
        ' does not run on Hide.
        Hide()
    End Sub

    Private Sub BtndefineRevise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtndefineRevise.Click
        If LvwDefine.SelectedItems.Count > 0 Then
            ' A revised rule needs a length above zero, as at add.
            If Not (Val(TxtDefineCircleDay.Text) > 0 Or Val(TxtDefineCircleHour.Text) > 0 Or Val(TxtDefineCircleMinute.Text) > 0) Then
                MsgBox("自定义持续时间中天数、小时数或分钟数为0！")
                TxtDefineCircleDay.Select()
                Exit Sub
            End If
            Dim strCircleshow As String
            ' Uses the same display format as BtndefineAdd_Click. Only the first selected row is
            ' changed.
            strCircleshow = (If(Val(TxtDefineCircleDay.Text) > 0, TxtDefineCircleDay.Text & "天", "") & If(Val(TxtDefineCircleHour.Text) > 0, TxtDefineCircleHour.Text & "时", "") & If(Val(TxtDefineCircleMinute.Text) > 0, TxtDefineCircleMinute.Text & "分", ""))
            ' Column 0, the row number, is left unchanged. The other four sub-items are rewritten
            ' in the same order the add uses.
            LvwDefine.SelectedItems(0).SubItems(1).Text = strCircleshow
            LvwDefine.SelectedItems(0).SubItems(2).Text = DTTime.Value.ToString("HH:mm")
            LvwDefine.SelectedItems(0).SubItems(3).Text = If(ChkDefineremind.Checked, "是", "否")
            LvwDefine.SelectedItems(0).SubItems(4).Text = TxtDefinetext.Text
            SyncType7Time()
        Else
            MsgBox("未选择自定义规则！")
        End If
    End Sub

    Private Sub LvwDefine_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LvwDefine.SelectedIndexChanged
    End Sub

    Private Sub LvwDefine_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LvwDefine.MouseClick
        Dim str As String
        ' A Ctrl-click can leave no row selected.
        If LvwDefine.SelectedItems.Count = 0 Then Exit Sub
        str = LvwDefine.SelectedItems(0).SubItems(1).Text
        ' Parses the repeat text built in BtndefineAdd_Click back into the three boxes. For "2天30分" the
        ' day is "2" and the rest is "30分". That rest has no "时", so the hour becomes "0". Because
        ' InStr returned 0, Mid keeps the whole "30分", and the minute becomes "30". A missing unit
        ' always reads as "0".
        TxtDefineCircleDay.Text = If(InStr(str, "天") > 0, Mid(str, 1, InStr(str, "天") - 1), "0")
        str = Mid(str, InStr(str, "天") + 1)
        TxtDefineCircleHour.Text = If(InStr(str, "时") > 0, Mid(str, 1, InStr(str, "时") - 1), "0")
        str = Mid(str, InStr(str, "时") + 1)
        TxtDefineCircleMinute.Text = If(InStr(str, "分") > 0, Mid(str, 1, InStr(str, "分") - 1), "0")
        TxtDefinetext.Text = LvwDefine.SelectedItems(0).SubItems(4).Text
        ' Today's date is joined to the stored "HH:mm", so a stored "14:05" sets the picker to
        ' 14:05 today. Trim drops any spaces around the time text.
        DTTime.Value = CDate(Now.ToString("yyyy/MM/dd") & " " & Trim(LvwDefine.SelectedItems(0).SubItems(2).Text))
        ' Only the exact text "是" checks the box; any other value clears it.
        If LvwDefine.SelectedItems(0).SubItems(3).Text = "是" Then
            ChkDefineremind.Checked = True
        Else
            ChkDefineremind.Checked = False
        End If
    End Sub

    Private Sub Btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnok.Click
        ' When CheckTips returns False the form stays open and nothing is saved.
        If Not CheckTips() Then Exit Sub

        If isnew Then '新增提示
            AddNewTip()
            ' The flag is cleared after adding, so the next OK on this form goes down the change
            ' path.
            isnew = False
        Else '修改提示
            If istipsLvwChoose Then
                ' The row's first column holds a 1-based number, and subtracting 1 gives the index
                ' ChangeSet receives; a row numbered "3" gives 2. istipsLvwChoose picks which
                ' Frmmain list is used, with Lvwnum or lvwopnum as its row.
                ChangeSet(Frmmain.Lvw, CInt(Frmmain.Lvw.Items(Lvwnum).SubItems(0).Text) - 1)
            Else
                ChangeSet(Frmmain.LvwOperation, CInt(Frmmain.LvwOperation.Items(lvwopnum).SubItems(0).Text) - 1)
            End If
        End If
        ' Both the add path and the change path end here. Only a failed CheckTips skips this.
        Hide()
    End Sub

    Private Sub TxtDefineCirclenum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDefineCirclenum.TextChanged

    End Sub

    Private Sub TxtDefineCirclenum_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDefineCirclenum.KeyPress
        If (Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SyncType7Time()
    End Sub

    Private Sub Btnmusic_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnmusic.Click
        Dim chooseold As Boolean = False
        ' FD is shared with BtnOpenApp_Click, so this filter stays set until that handler replaces
        ' it.
        FD.Filter = "mp3 files|*.mp3"
        If FD.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            If FD.FileName <> "" Then
                ' The loop checks whether the path is already listed. Under Option Compare Text,
                ' "C:\a.mp3" and "c:\A.MP3" count as the same entry, so no second item is added
                ' for it.
                For i As Integer = 0 To CBmusic.Items.Count - 1
                    If CBmusic.Items(i).ToString = FD.FileName Then
                        chooseold = True
                    End If
                Next
                ' A new path is added to the list. Either way the combo text becomes the chosen
                ' file, which Btnplay_Click copies and plays.
                If chooseold = False Then
                    CBmusic.Items.Add(FD.FileName)
                    CBmusic.Text = FD.FileName
                Else
                    CBmusic.Text = FD.FileName
                End If

            End If
        End If

    End Sub

    Private Sub CBChineseDay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CBChineseDay.KeyPress
        ' All typed keys are swallowed, so the text changes only from code, such as
        ' ChkChineseDate_CheckedChanged.
        e.Handled = True
    End Sub

    Private Sub CBChineseDay_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBChineseDay.DropDown

    End Sub

    Private Sub ChkChineseDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkChineseDate.CheckedChanged
        If ChkChineseDate.Checked Then
            ' The swap happens only while the other control is showing. A repeated Checked event
            ' therefore does not reseed the combo text from DTDate.
            If DTDate.Visible Then
                DTDate.Visible = False
                ' The combo box starts at the lunar form of the date in DTDate. The day-31 box is
                ' hidden while lunar dates are in use.
                CBChineseDay.Text = FrmCalendar.Cdr.GetChineseDateTime(DTDate.Value.Date, 0)
                CBChineseDay.Visible = True
            End If
            chkday31.Visible = False
        Else
            ' Going back to the Gregorian picker also hides the calendar form. The day-31 box
            ' returns in either case.
            If CBChineseDay.Visible Then
                DTDate.Visible = True
                CBChineseDay.Visible = False
                FrmCalendar.Visible = False
            End If
            chkday31.Visible = True
        End If
    End Sub

    Private Sub Frmset_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        If FrmCalendar.Visible Then
            ' This offset formula is the same as in CBChineseDay_MouseDown and must match it. For
            ' a form Top of 100, Pnlmain.Top of 10, combo Top of 50 and Height of 20, the calendar
            ' goes to 100 + 10 + 50 + 20 + 32 = 212.
            FrmCalendar.Top = Top + Pnlmain.Top + CBChineseDay.Top + CBChineseDay.Height + 32
            FrmCalendar.Left = Left + Pnlmain.Left + CBChineseDay.Left + 10
        End If
    End Sub

    Private Sub CBChineseDay_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CBChineseDay.MouseDown
        If Not FrmCalendar.Visible Then
            ' The calendar is placed before Show so it first appears under the combo. It is then
            ' loaded from DTDate and given focus.
            FrmCalendar.Top = Top + Pnlmain.Top + CBChineseDay.Top + CBChineseDay.Height + 32
            FrmCalendar.Left = Left + Pnlmain.Left + CBChineseDay.Left + 10
            FrmCalendar.Show()
            FrmCalendar.Cdr.SetCalendar(DTDate.Value)
            FrmCalendar.Visible = True
            FrmCalendar.Focus()
        Else
            ' A second mouse-down on the combo while the calendar shows closes it, so the combo
            ' acts as a toggle.
            FrmCalendar.Visible = False
        End If
    End Sub

    Private Sub Frmset_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FormClosed
        If FrmCalendar.Visible Then FrmCalendar.Visible = False
    End Sub

    Private Sub CBChineseDay_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBChineseDay.VisibleChanged
        ' Any path that hides the combo, including the unchecked branch of
        ' ChkChineseDate_CheckedChanged, takes the calendar down with it.
        If Not CBChineseDay.Visible Then
            FrmCalendar.Visible = False
        End If
    End Sub

    Private Sub pnlset_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlset.Paint

    End Sub

    Private Sub CBChineseDay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBChineseDay.SelectedIndexChanged

    End Sub

    Private Sub CBChineseDay_ParentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBChineseDay.ParentChanged

    End Sub

    Private Sub BtnTipsType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTipsType.Click
        ' The menu opens at Cursor.Position, which is in screen coordinates.
        CMSHoliday.Show(Cursor.Position)
    End Sub

    Private Sub BtmWorkDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmWorkDay.Click
        ' The three items act as toggles that must keep at least one checked. A click is refused
        ' with a message only when this item is the sole checked one. With just WorkDay checked,
        ' clicking WorkDay leaves it checked; with WorkDay and WeekEnd checked, it unchecks.
        If BtmWorkDay.Checked And Not BtmHoliday.Checked And Not BtmWeekEnd.Checked Then
            MsgBox("工作日（含调休）、周末、法定节假日需选择一项！")
        Else
            BtmWorkDay.Checked = Not BtmWorkDay.Checked
        End If
    End Sub

    Private Sub BtmWeekEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmWeekEnd.Click
        If Not BtmWorkDay.Checked And Not BtmHoliday.Checked And BtmWeekEnd.Checked Then
            MsgBox("工作日（含调休）、周末、法定节假日需选择一项！")
        Else
            BtmWeekEnd.Checked = Not BtmWeekEnd.Checked
        End If
    End Sub

    Private Sub BtmHoliday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmHoliday.Click
        If Not BtmWorkDay.Checked And BtmHoliday.Checked And Not BtmWeekEnd.Checked Then
            MsgBox("工作日（含调休）、周末、法定节假日需选择一项！")
        Else
            BtmHoliday.Checked = Not BtmHoliday.Checked
        End If
    End Sub

    Private Sub pnlset_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlset.MouseClick
        ' A click on the background closes whichever pop-up panels are open.
        ' PnlOperation_MouseClick, Pnlmain_MouseClick and Pnlmusic_MouseClick repeat the same
        ' three lines.
        If Pnltype.Visible Then Pnltype.Visible = False
        If Pnlmusictype.Visible Then Pnlmusictype.Visible = False
        If PnlOperationmnu.Visible Then PnlOperationmnu.Visible = False
    End Sub

    Private Sub Pnlmain_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pnlmain.MouseClick
        If Pnltype.Visible Then Pnltype.Visible = False
        If Pnlmusictype.Visible Then Pnlmusictype.Visible = False
        If PnlOperationmnu.Visible Then PnlOperationmnu.Visible = False
    End Sub

    Private Sub Pnlmusic_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pnlmusic.MouseClick
        If Pnltype.Visible Then Pnltype.Visible = False
        If Pnlmusictype.Visible Then Pnlmusictype.Visible = False
        If PnlOperationmnu.Visible Then PnlOperationmnu.Visible = False
    End Sub

    Private Sub LblOperation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblOperation.Click
        ' The menu lines up with the label's left edge and opens 90 pixels above the top of
        ' PnlOperation.
        PnlOperationmnu.Left = LblOperation.Left
        PnlOperationmnu.Top = PnlOperation.Top - 90
        PnlOperationmnu.Visible = True
    End Sub

    Private Sub LblOpenApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblOpenApp.Click
        ' The label's own text is passed on. The flag is True for the two application items and
        ' False for the shutdown, reboot, log-off, lock, sleep and display items.
        setLblOpenCloseApp(LblOpenApp.Text, True)
    End Sub

    Private Sub LblOpenApp_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblOpenApp.MouseMove
        LblOpenApp.BackColor = SystemColors.ActiveCaption
    End Sub
    Private Sub LblCloseApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCloseApp.Click
        setLblOpenCloseApp(LblCloseApp.Text, True)
    End Sub

    Private Sub LblCloseApp_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblCloseApp.MouseMove
        LblCloseApp.BackColor = SystemColors.ActiveCaption
    End Sub

    Private Sub LblShutDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblShutDown.Click
        setLblOpenCloseApp(LblShutDown.Text, False)
    End Sub

    Private Sub LblShutDown_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblShutDown.MouseMove
        LblShutDown.BackColor = SystemColors.ActiveCaption
    End Sub
    Private Sub LblReboot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblReboot.Click
        setLblOpenCloseApp(LblReboot.Text, False)
    End Sub

    Private Sub LblReboot_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblReboot.MouseMove
        LblReboot.BackColor = SystemColors.ActiveCaption
    End Sub
    Private Sub LblLogoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblLogoff.Click
        setLblOpenCloseApp(LblLogoff.Text, False)
    End Sub

    Private Sub LblLogoff_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblLogoff.MouseMove
        LblLogoff.BackColor = SystemColors.ActiveCaption
    End Sub
    Private Sub LblLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblLock.Click
        setLblOpenCloseApp(LblLock.Text, False)
    End Sub

    Private Sub LblSleep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblSleep.Click
        setLblOpenCloseApp(LblSleep.Text, False)
    End Sub

    Private Sub LblCloseDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCloseDisplay.Click
        setLblOpenCloseApp(LblCloseDisplay.Text, False)
    End Sub

    Private Sub LblCloseDisplay_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblCloseDisplay.MouseMove
        LblCloseDisplay.BackColor = SystemColors.ActiveCaption
    End Sub
    Private Sub LblOperationClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblOperationClose.Click
        PnlOperationmnu.Visible = False
    End Sub

    Private Sub LblOperationClose_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblOperationClose.MouseMove
        LblOperationClose.BackColor = SystemColors.ActiveCaption
    End Sub
    Private Sub LblLock_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblLock.MouseMove
        LblLock.BackColor = SystemColors.ActiveCaption
    End Sub
    Private Sub LblSleep_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub

    Private Sub LblSleep_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblSleep.MouseMove
        LblSleep.BackColor = SystemColors.ActiveCaption
    End Sub

    Private Sub LblOpenApp_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblOpenApp.MouseLeave
        LblOpenApp.BackColor = SystemColors.Control
    End Sub

    Private Sub LblCloseApp_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCloseApp.MouseLeave
        LblCloseApp.BackColor = SystemColors.Control
    End Sub

    Private Sub LblShutDown_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblShutDown.MouseLeave
        LblShutDown.BackColor = SystemColors.Control
    End Sub
    Private Sub LblReboot_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblReboot.MouseLeave
        LblReboot.BackColor = SystemColors.Control
    End Sub

    Private Sub LblLogoff_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblLogoff.MouseLeave
        LblLogoff.BackColor = SystemColors.Control
    End Sub
    Private Sub LblLock_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblLock.MouseLeave
        LblLock.BackColor = SystemColors.Control
    End Sub
    Private Sub LblSleep_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblSleep.MouseLeave
        LblSleep.BackColor = SystemColors.Control
    End Sub

    Private Sub LblCloseDisplay_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCloseDisplay.MouseLeave
        LblCloseDisplay.BackColor = SystemColors.Control
    End Sub

    Private Sub LblOperationClose_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblOperationClose.MouseLeave
        LblOperationClose.BackColor = SystemColors.Control
    End Sub

    Private Sub LblOperation_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblOperation.MouseMove
        LblOperation.BackColor = SystemColors.ActiveCaption
    End Sub

    Private Sub LblOperation_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblOperation.MouseLeave
        LblOperation.BackColor = SystemColors.Control
    End Sub

    Private Sub BtnOpenApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenApp.Click
        ' The filter is picked by comparing the current operation text with each label's text.
        ' When neither matches, FD keeps its last filter, for example the mp3 filter left by
        ' Btnmusic_Click.
        Select Case LblOperation.Text
            Case LblOpenApp.Text
                FD.Filter = "All files|*.*"
            Case LblCloseApp.Text
                FD.Filter = "*.exe|*.exe"
        End Select
        ' A cancelled dialog or an empty file name leaves TxtChooseApp unchanged.
        If FD.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            If FD.FileName <> "" Then
                TxtChooseApp.Text = FD.FileName
            End If
        End If
    End Sub

    Private Sub TxtChooseApp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BtnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRun.Click
        Dim str As String
        ' The same text comparison as BtnOpenApp_Click selects the action. Any other operation
        ' text makes this button do nothing.
        Select Case LblOperation.Text
            Case LblOpenApp.Text
                ' With an empty argument box both branches pass the same empty string.
                If TxtOpenAppArg.Text = "" Then
                    OpenExeOrFile(TxtChooseApp.Text, "")
                Else
                    OpenExeOrFile(TxtChooseApp.Text, TxtOpenAppArg.Text)
                End If
            Case LblCloseApp.Text
                ' Gets the process name from the last part of the chosen path, in this
                ' platform's form: "C:\Tools\app.exe" (Windows) or "/opt/tools/app.exe" gives
                ' "app.exe".
                str = IO.Path.GetFileName(TxtChooseApp.Text)
                ' The name is cut at the last dot, so "app.exe" becomes "app" and "my.tool.exe"
                ' becomes "my.tool".
                If InStrRev(str, ".") > 0 Then
                    ' InStrRev is 1-based, so the text before the dot is pos - 1 characters long.
                    ' For "app.exe" InStrRev gives 4 and Substring(0, 3) gives "app". A name with
                    ' no dot is passed on whole.
                    str = str.Substring(0, InStrRev(str, ".") - 1)
                End If
                KillChoosedProcess(str)
        End Select
    End Sub

    Private Sub TxtChooseApp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtChooseApp.KeyPress

    End Sub

    Private Sub TxtOpenAppArg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtOpenAppArg.KeyPress

    End Sub

    Private Sub LblType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblType.Click

    End Sub

    Private Sub LblChooseApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblChooseApp.Click

    End Sub

    Private Sub LblChooseAppArg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblChooseAppArg.Click

    End Sub

    Private Sub LblWarning_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblWarning.Click

    End Sub

    Private Sub ChkWarning_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkWarning.CheckedChanged
        ' Checked shows the music panel and moves the buttons below it; unchecked moves them below
        ' PnlOperation. In both cases Btncancle sits to the right of Btnok, and the form's width
        ' and height follow pnlset.
        If ChkWarning.Checked Then
            Pnlmusic.Visible = True
            Btnok.Top = Pnlmusic.Top + Pnlmusic.Height + 2
            Btnok.Left = 188
            Btncancle.Top = Btnok.Top
            Btncancle.Left = Btnok.Left + Btnok.Width
            ' With Pnlmusic.Top at 300, Height at 80 and a Btnok height of 25, the buttons sit at
            ' 382 and pnlset becomes 300 + 80 + 25 + 1 = 406 high.
            pnlset.Height = Pnlmusic.Top + Pnlmusic.Height + Btnok.Height + 1
            pnlset.Width = Pnlmain.Left + Pnlmain.Width
            Me.Width = pnlset.Left + pnlset.Width + 5
            Me.Height = pnlset.Height
        Else
            ' The music-type pop-up belongs to the music panel, so it is hidden along with it.
            Pnlmusic.Visible = False
            Pnlmusictype.Visible = False
            Btnok.Top = PnlOperation.Top + PnlOperation.Height + 2
            Btnok.Left = 188
            Btncancle.Top = Btnok.Top
            Btncancle.Left = Btnok.Left + Btnok.Width
            pnlset.Height = Btnok.Top + Btnok.Height + 1
            pnlset.Width = Pnlmain.Left + Pnlmain.Width
            Me.Width = pnlset.Left + pnlset.Width + 5
            Me.Height = pnlset.Height
        End If
    End Sub

    Private Sub Pnlmain_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Pnlmain.Paint

    End Sub

    Private Sub PnlOperation_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlOperation.Paint

    End Sub

    Private Sub PnlOperation_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlOperation.MouseClick
        If Pnltype.Visible Then Pnltype.Visible = False
        If Pnlmusictype.Visible Then Pnlmusictype.Visible = False
        If PnlOperationmnu.Visible Then PnlOperationmnu.Visible = False
    End Sub

    Private Sub Pnlmusic_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Pnlmusic.Paint

    End Sub
End Class
