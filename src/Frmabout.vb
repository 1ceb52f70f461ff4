''' <summary>
''' Shows a rounded about box over the main window, with that window's icon, a web link and text
''' that a timer scrolls upward. Hovering over the text pauses the timer until the pointer leaves,
''' and clicking the form closes it.
''' </summary>
Public Class Frmabout


    Private Sub Frmabout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clips the window to its own size with corners rounded by 10 px, so nothing outside that
        ' outline is drawn or takes clicks.
        SetWindowRgn(Me.Handle, CreateRoundRectRgn(0, 0, Me.Width, Me.Height, 10, 10), True)
        Picname.Image = Frmmain.Icon.ToBitmap()
        Me.Top = Frmmain.Top + 16
        ' Centres the form horizontally on the main window: a 600 px main window and a 400 px
        ' about box put its left edge 100 px in.
        Me.Left = Frmmain.Left + (Frmmain.Width - Me.Width) / 2
        Timerabout.Enabled = True
      
    End Sub

    Private Sub Frmabout_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick
        Me.Close()
    End Sub

    Private Sub LLblweb_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLblweb.LinkClicked
        Process.Start("http://www.product-home.example")
    End Sub

    Private Sub Timerabout_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerabout.Tick

        ' Moves the text up 2 px per tick and restarts it at the panel's bottom edge once it is
        ' wholly above.
        If Txtagreemen.Top > 0 - Txtagreemen.Height Then
            Txtagreemen.Top = Txtagreemen.Top - 2
        Else
            Txtagreemen.Top = Pnlmain.Height
        End If

    End Sub

    Private Sub Btnupdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnupdate.Click

    End Sub

    Private Sub Txtagreemen_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txtagreemen.TextChanged

    End Sub

    Private Sub Txtagreemen_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Txtagreemen.MouseMove
        ' Pauses the scrolling while the pointer is over the text, so it can be read; leaving the
        ' text resumes it.
        Timerabout.Enabled = False
    End Sub

    Private Sub Txtagreemen_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtagreemen.MouseLeave
        Timerabout.Enabled = True
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
End Class
