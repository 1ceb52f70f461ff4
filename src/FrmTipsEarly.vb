' Shows a draggable, round-cornered countdown popup before the operation stored at
' tipsclass(itmnumber) runs. Load places the window according to Frmmain.CbTipStartPosition and
' starts Timer. Each tick rewrites the countdown text and re-lays out the controls, and when tm
' passes zero OperationStart runs. The user can pause, cancel, or run the operation at once. Every
' exit path calls playstop, turns off Frmmain.TimerMusic and disposes the form, so the form cannot
' be shown again.
Imports System.Runtime.InteropServices
Public Class FrmTipsEarly
    ''' <summary>
    ''' Countdown value. Ticks display 60 down to 0, and the tick after 0 runs the operation, so the
    ''' operation starts on the 62nd tick.
    ''' </summary>
    Dim tm As Integer = 60


    Dim blnDragging As Boolean = False
    Dim OriginalLocation As Point
    Dim MoveToPoint As Point


    ''' <summary>
    ''' Index into tipsclass. It must be set before Load enables Timer, because the default -1 is
    ''' used as the index on the first tick.
    ''' </summary>
    Public mitmnumber As Integer = -1
    Public Property itmnumber() As Integer
        Get
            Return mitmnumber
        End Get
        Set(ByVal value As Integer)
            mitmnumber = value
            Me.Refresh()
        End Set
    End Property


    '窗体装载时  
    Private Sub FrmTipsEarly_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Lbltip.BackColor = Color.Transparent
        Me.LblTiptime.BackColor = Color.Transparent
        ' The region matches the current size. Resize rebuilds it whenever the width changes.
        SetWindowRgn(Me.Handle, CreateRoundRectRgn(0, 0, Me.Width, Me.Height, 10, 10), True)


        Select Case Frmmain.CbTipStartPosition.SelectedIndex

            Case 0  '屏幕中央
                Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
                Me.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
            Case 1  '屏幕左上角

                Me.Top = 3
                Me.Left = 3

            Case 2  '屏幕左下角
                ' Bottom placements leave a further 38 pixels. For example, with a 1080-pixel
                ' screen and a 200-pixel form, Top = 1080-200-3-38 = 839.
                Me.Top = Screen.PrimaryScreen.Bounds.Height - Me.Height - 3 - 38
                Me.Left = 3
            Case 3  '屏幕右上角
                Me.Top = 3
                Me.Left = Screen.PrimaryScreen.Bounds.Width - Me.Width - 3
            Case 4  '屏幕右下角
                Me.Top = Screen.PrimaryScreen.Bounds.Height - Me.Height - 3 - 38
                Me.Left = Screen.PrimaryScreen.Bounds.Width - Me.Width - 3

            Case Else  '屏幕中央
                Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
                Me.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
        End Select
        Timer.Enabled = True
    End Sub

    '时钟控件
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        If tm >= 0 Then
            If tipsclass(itmnumber).Operationstype = 1 Or tipsclass(itmnumber).Operationstype = 2 Then
                ' Str(60) yields " 60" with a leading sign space, which Trim removes. Types 1 and
                ' 2 append the command text, while the other types take their wording from
                ' setfrmset.getOperationText.
                LblOperationsEarly.Text = Trim(Str(tm)) + If(tipsclass(itmnumber).Operationstype = 1, "秒后打开", "秒后关闭") + tipsclass(itmnumber).OperationsCommand
            Else
                LblOperationsEarly.Text = "计算机将在" + Trim(Str(tm)) + "秒后" + setfrmset.getOperationText(tipsclass(itmnumber).Operationstype)
            End If
            tm -= 1
            ' Runs after the text changes so a longer label can widen the form before everything
            ' is recentred.
            SetFrmTipsEarlyWindow()
        Else
            ' Runs only once tm has reached -1. Disposing afterwards stops further ticks.
            OperationStart(itmnumber)
            '停止音乐播放 图标恢复
            playstop()
            Frmmain.TimerMusic.Enabled = False
            Me.Dispose()
        End If
    End Sub
    '窗体移动事件
    Private Sub FrmTipsEarly_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        blnDragging = False
    End Sub
    Private Sub FrmTipsEarly_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If blnDragging = True Then
            MoveToPoint = Me.PointToScreen(New Point(e.X, e.Y))
            ' Subtracting the grab offset keeps the grabbed point under the cursor.
            MoveToPoint.Offset(OriginalLocation.X * -1, OriginalLocation.Y * -1)
            Me.Location = MoveToPoint
        End If
    End Sub
    Private Sub FrmTipsEarly_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        blnDragging = True
        OriginalLocation = New Point(e.X, e.Y)
    End Sub
    '暂停按钮
    Private Sub BtnPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPause.Click
        ' Pausing only stops Timer, so tm keeps its value and resuming continues from the same
        ' count.
        Timer.Enabled = Not Timer.Enabled
        If Timer.Enabled = True Then
            BtnPause.Text = "暂停"
        Else
            BtnPause.Text = "继续"
        End If
        If Timer.Enabled = True Then
            playresume()
            Frmmain.TimerMusic.Enabled = True
        Else
            playpause()
            Frmmain.TimerMusic.Enabled = False
        End If
    End Sub

    '取消按钮
    Private Sub BtnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancle.Click
        '停止音乐播放 图标恢复
        playstop()
        Frmmain.TimerMusic.Enabled = False
        Me.Dispose()

    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        '停止音乐播放 图标恢复
        playstop()
        Frmmain.TimerMusic.Enabled = False
        ' Runs the operation immediately, with the same cleanup the timer path performs.
        OperationStart(itmnumber)
        Me.Dispose()
    End Sub
    '设置控件位置
    Sub SetFrmTipsEarlyWindow()
        ' The form only ever widens, to the label width plus 50, and never shrinks back.
        If Me.Width < LblOperationsEarly.Width + 50 Then Me.Width = LblOperationsEarly.Width + 50
        LblTiptime.Left = (Me.Width - LblTiptime.Width) / 2
        LblOperationsEarly.Left = (Me.Width - LblOperationsEarly.Width) / 2
        Pictips.Left = (Me.Width - Pictips.Width) / 2
        ' Centres a 181-pixel span for the button row. Each following button starts 1 pixel inside
        ' the previous one so their borders overlap.
        BtnPause.Left = (Me.Width - 181) / 2
        BtnOk.Left = BtnPause.Left + BtnPause.Width - 1
        BtnCancle.Left = BtnOk.Left + BtnOk.Width - 1
    End Sub

    Private Sub FrmTipsEarly_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        SetWindowRgn(Me.Handle, CreateRoundRectRgn(0, 0, Me.Width, Me.Height, 10, 10), True)
        ' The background colour is set again on every resize, after the new region is applied.
        Me.BackColor = Color.FromArgb(221, 187, 188)
    End Sub

End Class
