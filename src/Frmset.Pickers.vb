' Runs the clicks and hover effects for two pop-up pickers on the settings form: a panel of type
' labels (Pnltype) and a panel of music-type labels (Pnlmusictype), plus a button that previews
' the chosen sound. Opening a picker moves its panel to a fixed left offset of 63 and shows it.
' Picking an entry either calls the matching setLbltype routine or copies the entry's text into
' Lblmusictype, then hides the panel. Hover feedback is built from handler pairs: MouseMove paints
' a label ActiveCaption and MouseLeave paints it Control again. Option Compare Text makes the
' string tests here, such as the button caption check and the backslash search, compare in text
' mode.
Option Compare Text
Imports calendar.ZzCalendar

Partial Public Class Frmset
    Inherits System.Windows.Forms.Form

#Region "类型设置控件事件代码"
    ''' <summary>
    ''' The first six type labels share one rule that depends on istipsLvwChoose. When it is set,
    ''' the setter gets False and an empty caption. Otherwise it gets True and the caption "定时打开".
    ''' What those arguments change is up to each setLbltypeN routine.
    ''' </summary>
    Private Sub Lbltype1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbltype1.Click
        If istipsLvwChoose Then
            setLbltype1(False, "")
        Else
            setLbltype1(True, "定时打开")
        End If
    End Sub
    ''' <summary>
    ''' Highlights the label while the pointer is over it. The colour stays until
    ''' Lbltype1_MouseLeave restores it, so removing either handler of the pair leaves the label
    ''' stuck in one colour.
    ''' </summary>
    Private Sub Lbltype1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lbltype1.MouseMove
        Lbltype1.BackColor = SystemColors.ActiveCaption
    End Sub
    ''' <summary>
    ''' Only closes the picker. No type setter is called, so closing leaves the current choice
    ''' unchanged.
    ''' </summary>
    Private Sub Lblhide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lblhide.Click
        Pnltype.Hide()
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so it runs only if it is attached elsewhere. It places the picker at
    ''' x = 63 before showing it, so the panel always opens at the same spot whatever its last
    ''' position.
    ''' </summary>
    Private Sub Lbltipstype_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Pnltype.Left = 63
        Pnltype.Show()
    End Sub

    ''' <summary>
    ''' Follows the same istipsLvwChoose branch as Lbltype1_Click, routed to setLbltype2.
    ''' </summary>
    Private Sub Lbltype2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbltype2.Click
        If istipsLvwChoose Then
            setLbltype2(False, "")
        Else
            setLbltype2(True, "定时打开")
        End If
    End Sub


    Private Sub Lbltype3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbltype3.Click
        If istipsLvwChoose Then
            setLbltype3(False, "")
        Else
            setLbltype3(True, "定时打开")
        End If
    End Sub


    Private Sub Lbltype4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbltype4.Click
        If istipsLvwChoose Then
            setLbltype4(False, "")
        Else
            setLbltype4(True, "定时打开")
        End If
    End Sub


    Private Sub Lbltype5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbltype5.Click
        If istipsLvwChoose Then
            setLbltype5(False, "")
        Else
            setLbltype5(True, "定时打开")
        End If
    End Sub

    Private Sub Lbltype6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbltype6.Click
        If istipsLvwChoose Then
            setLbltype6(False, "")
        Else
            setLbltype6(True, "定时打开")
        End If
    End Sub


    ''' <summary>
    ''' Unlike labels 1 to 6, this one ignores istipsLvwChoose and passes no arguments. The Enabled
    ''' test means setLbltype7 runs only while the label is enabled.
    ''' </summary>
    Private Sub Lbltype7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbltype7.Click
        If Lbltype7.Enabled Then setLbltype7()
    End Sub

    ''' <summary>
    ''' Restores the default background painted over by Lbltype1_MouseMove. Every label in both
    ''' pickers follows this MouseMove/MouseLeave pattern.
    ''' </summary>
    Private Sub Lbltype1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbltype1.MouseLeave
        Lbltype1.BackColor = SystemColors.Control
    End Sub
    Private Sub Lbltype2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lbltype2.MouseMove
        Lbltype2.BackColor = SystemColors.ActiveCaption
    End Sub
    Private Sub Lbltype3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lbltype3.MouseMove
        Lbltype3.BackColor = SystemColors.ActiveCaption
    End Sub
    Private Sub Lbltype4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lbltype4.MouseMove
        Lbltype4.BackColor = SystemColors.ActiveCaption
    End Sub

    Private Sub Lbltype5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lbltype5.MouseMove
        Lbltype5.BackColor = SystemColors.ActiveCaption
    End Sub

    Private Sub Lbltype6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lbltype6.MouseMove
        Lbltype6.BackColor = SystemColors.ActiveCaption
    End Sub

    Private Sub Lbltype7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lbltype7.MouseMove
        Lbltype7.BackColor = SystemColors.ActiveCaption
    End Sub

    ''' <summary>
    ''' Lblhide gets the same hover feedback as the type entries, even though clicking it only
    ''' closes the panel.
    ''' </summary>
    Private Sub Lblhide_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lblhide.MouseMove
        Lblhide.BackColor = SystemColors.ActiveCaption
    End Sub

    Private Sub Lbltype2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbltype2.MouseLeave
        Lbltype2.BackColor = SystemColors.Control
    End Sub

    Private Sub Lbltype3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbltype3.MouseLeave
        Lbltype3.BackColor = SystemColors.Control
    End Sub

    Private Sub Lbltype4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbltype4.MouseLeave
        Lbltype4.BackColor = SystemColors.Control
    End Sub

    Private Sub Lbltype5_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbltype5.MouseLeave
        Lbltype5.BackColor = SystemColors.Control
    End Sub

    Private Sub Lbltype6_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbltype6.MouseLeave
        Lbltype6.BackColor = SystemColors.Control
    End Sub

    Private Sub Lbltype7_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbltype7.MouseLeave
        Lbltype7.BackColor = SystemColors.Control
    End Sub

    Private Sub Lblhide_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lblhide.MouseLeave
        Lblhide.BackColor = SystemColors.Control
    End Sub
#End Region

#Region "音乐播放相关代码"
    Private Sub Btnmusic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' The button caption doubles as the play state. "试听" means idle and the next click starts
    ''' playback. Any other caption, such as "停止", means playing and the next click stops it.
    ''' Captions set elsewhere must use these exact strings or the toggle inverts.
    ''' </summary>
    Private Sub Btnplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With Frmmain
            If Btnplay.Text = "试听" Then
                Btnplay.Text = "停止"
                ' A name containing a backslash is taken as a full path; a bare name is resolved
                ' against the program folder. For example, "ring.mp3" becomes StartupPath &
                ' "\ring.mp3", while "D:\snd\ring.mp3" passes through unchanged.
                Playmp3.Playmusic(If(InStr(CBmusic.Text, "\") <> 0, CBmusic.Text, Application.StartupPath & "\" & CBmusic.Text))
            Else
                Btnplay.Text = "试听"
                ' The caption is reset before stopping, so the next click starts playback again.
                Playmp3.playstop()
            End If
        End With

    End Sub

    ''' <summary>
    ''' Closes the music picker without changing Lblmusictype, which keeps its previous text.
    ''' </summary>
    Private Sub Lblmusichide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lblmusichide.Click
        Pnlmusictype.Visible = False
    End Sub

    ''' <summary>
    ''' The chosen entry's own text becomes the selected music type. Renaming Lblmusictype1 in the
    ''' designer therefore changes the stored value too.
    ''' </summary>
    Private Sub Lblmusictype1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lblmusictype1.Click
        Lblmusictype.Text = Lblmusictype1.Text
        Pnlmusictype.Visible = False
    End Sub


    Private Sub Lblmusictype2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lblmusictype2.Click
        Lblmusictype.Text = Lblmusictype2.Text
        Pnlmusictype.Visible = False
    End Sub

    Private Sub Lblmusictype3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lblmusictype3.Click
        Lblmusictype.Text = Lblmusictype3.Text
        Pnlmusictype.Visible = False
    End Sub

    ''' <summary>
    ''' Also has no Handles clause. It opens the music picker at the same fixed x = 63 as the type
    ''' picker, so the two panels overlap when both are visible.
    ''' </summary>
    Private Sub Lblmusictype_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Pnlmusictype.Left = 63
        Pnlmusictype.Visible = True
    End Sub

    Private Sub Lblmusictype1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lblmusictype1.MouseLeave
        Lblmusictype1.BackColor = SystemColors.Control
    End Sub

    ''' <summary>
    ''' Lblmusictype2 clears its highlight when the button is pressed as well as when the pointer
    ''' leaves. Entries 1 and 3 clear theirs only on leave.
    ''' </summary>
    Private Sub Lblmusictype2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lblmusictype2.MouseDown
        Lblmusictype2.BackColor = SystemColors.Control
    End Sub

    Private Sub Lblmusictype3_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lblmusictype3.MouseLeave
        Lblmusictype3.BackColor = SystemColors.Control
    End Sub
    Private Sub Lblmusichide_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lblmusichide.MouseLeave
        Lblmusichide.BackColor = SystemColors.Control
    End Sub

    Private Sub Lblmusictype1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lblmusictype1.MouseMove
        Lblmusictype1.BackColor = SystemColors.ActiveCaption
    End Sub

    ''' <summary>
    ''' Pairs with Lblmusictype2_MouseLeave and Lblmusictype2_MouseDown. Either of those returns the
    ''' label to Control.
    ''' </summary>
    Private Sub Lblmusictype2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lblmusictype2.MouseMove
        Lblmusictype2.BackColor = SystemColors.ActiveCaption
    End Sub

    Private Sub Lblmusictype3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lblmusictype3.MouseMove
        Lblmusictype3.BackColor = SystemColors.ActiveCaption
    End Sub

    Private Sub Lblmusichide_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lblmusichide.MouseMove
        Lblmusichide.BackColor = SystemColors.ActiveCaption
    End Sub

    Private Sub Lblmusictype2_DragLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lblmusictype2.DragLeave

    End Sub

    ''' <summary>
    ''' This is the leave half of the hover pair for Lblmusictype2.
    ''' </summary>
    Private Sub Lblmusictype2_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lblmusictype2.MouseLeave
        Lblmusictype2.BackColor = SystemColors.Control
    End Sub
#End Region

    Private Sub chkday4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkday4.CheckedChanged

    End Sub

    Private Sub chkday13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkday13.CheckedChanged

    End Sub

    Private Sub chkday27_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkday27.CheckedChanged

    End Sub

    Private Sub chkday22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkday22.CheckedChanged

    End Sub

    Private Sub LblCircleHour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCircleHour.Click

    End Sub

    Private Sub TxtCircleDay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCircleDay.TextChanged

    End Sub
End Class
