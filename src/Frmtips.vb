Imports System.Runtime.InteropServices
''' <summary>
''' Borderless, topmost reminder pop-up. A window region rounds its corners, and the user drags it
''' by pressing on the bare form surface.
''' </summary>
Public Class Frmtips
    Private blnDragging As Boolean = False
    Private OriginalLocation As Point
    Private MoveToPoint As Point
    Private Sub Frmtips_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Lbltip.BackColor = Color.Transparent
        LblTiptime.BackColor = Color.Transparent
        ' The region is built from the form's current Width and Height, so it must be set after
        ' the size is final. Its corner ellipse is 10 by 10 px.
        SetWindowRgn(Me.Handle, CreateRoundRectRgn(0, 0, Width, Height, 10, 10), True)
        With Frmmain
            ' Index 1 places the pop-up top-left, 2 bottom-left, 3 top-right and 4 bottom-right,
            ' each 3 px from the edge. Index 0 and any other value centre it on the primary
            ' screen.
            Select Case .CbTipStartPosition.SelectedIndex
                Case 0
                    Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
                    Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
                Case 1
                    Me.Top = 3
                    Me.Left = 3
                Case 2
                    ' Bottom positions sit 41 px above the screen bottom.
                    Me.Top = Screen.PrimaryScreen.Bounds.Height - Me.Height - 3 - 38
                    Me.Left = 3
                Case 3
                    Me.Top = 3
                    Me.Left = Screen.PrimaryScreen.Bounds.Width - Me.Width - 3
                Case 4
                    Me.Top = Screen.PrimaryScreen.Bounds.Height - Me.Height - 3 - 38
                    Me.Left = Screen.PrimaryScreen.Bounds.Width - Me.Width - 3
                Case Else
                    Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
                    Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
            End Select
        End With
    End Sub
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        playstop()
        Frmmain.TimerMusic.Enabled = False
        Me.Dispose()
    End Sub
    Private Sub Pictips_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pictips.Click

    End Sub

    Private Sub Frmtips_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        blnDragging = True
        ' This is the press point in client coordinates. With no border, the client origin is the
        ' window origin, so subtracting it keeps the grabbed spot under the cursor.
        OriginalLocation = New Point(e.X, e.Y)
    End Sub

    Private Sub Frmtips_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        blnDragging = False
    End Sub

    Private Sub Frmtips_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If blnDragging Then
            MoveToPoint = Me.PointToScreen(New Point(e.X, e.Y))
            MoveToPoint.Offset(OriginalLocation.X * -1, OriginalLocation.Y * -1)
            Me.Location = MoveToPoint
        End If
    End Sub

    Private Sub Frmtips_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        ' Leaving the form ends a drag, the same as releasing the button.
        blnDragging = False
    End Sub

    Private Sub LblTiptime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblTiptime.Click

    End Sub
End Class
