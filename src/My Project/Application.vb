Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' The framework calls this at startup, and the default Frmmain instance becomes the main
        ''' form.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Easyintimer.Frmmain
        End Sub
    End Class
End Namespace
