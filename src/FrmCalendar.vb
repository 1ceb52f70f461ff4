''' <summary>
''' Borderless pop-up under Frmset's lunar date box. Picking a day puts its lunar date into
''' Frmset.CBChineseDay and the day into Frmset.DTDate.
''' </summary>
Public Class FrmCalendar
    Inherits System.Windows.Forms.Form

    Friend WithEvents Cdr As New calendar.ZzCalendar

    Public Sub New()
        FormBorderStyle = Windows.Forms.FormBorderStyle.None
        ShowInTaskbar = False
        StartPosition = FormStartPosition.Manual
        TopMost = True
        Controls.Add(Cdr)
        ClientSize = Cdr.Size
    End Sub

    Private Sub Cdr_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles Cdr.DateSelected
        Frmset.CBChineseDay.Text = Cdr.GetChineseDateTime(e.Start, 0)
        Frmset.DTDate.Value = e.Start
        Hide()
    End Sub
End Class
