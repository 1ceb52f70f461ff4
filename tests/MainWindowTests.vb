Imports Easyintimer
Imports System.Reflection

''' <summary>
''' Settings, the do-not-disturb mode, the about box and help.
''' </summary>
Public Class MainWindowTests
    Inherits ProgramTest

    <Fact>
    Public Sub SettingsAreSavedAtOnceAndReadAtTheNextStart()
        ' The Run key is opened once and read live after each change, so the checks below see what
        ' the program wrote there.
        Dim run As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run")
        StartProgram()
        Main.BtnSetting.PerformClick()
        Main.ChkAutoload.Checked = True
        ' Ticking the box should write the program's path under the value name Easyintimer at
        ' once, with no save step.
        Assert.Equal(Application.StartupPath & "\Easyintimer.exe", run.GetValue("Easyintimer"))
        Main.Chkoldtips.Checked = True
        Main.CbTipStartPosition.SelectedIndex = 3
        ' The list index 3 is stored as 4, one more than the index, and all three settings are
        ' already in setting.ini before any restart.
        Assert.Equal({"1", "1", "4"}, {Ini("Options", "Autostart", SettingFile), Ini("Options", "oldtips", SettingFile), Ini("Options", "TipStartPosition", SettingFile)})

        ' Dropping the default instance makes the next StartProgram build a new main window, which
        ' must read setting.ini again.
        Easyintimer.My.MyProject.Forms.Frmmain = Nothing
        StartProgram()
        Assert.Equal({True, True, True}, {Main.ChkAutoload.Checked, Main.mnuAutoStart.Checked, Main.Chkoldtips.Checked})
        Assert.Equal(3, Main.CbTipStartPosition.SelectedIndex)
        ' The menu item turns autostart off, and that must clear the checkbox and remove the Run
        ' value.
        Main.mnuAutoStart.PerformClick()
        Assert.Equal({False, False}, {Main.ChkAutoload.Checked, run.GetValueNames.Contains("Easyintimer")})
    End Sub

    <Fact>
    Public Sub DoNotDisturbStopsTheTimerUntilTurnedOff()
        StartProgram()
        ' The same menu item turns the mode on and then off again. While it is on, the main Timer
        ' stays stopped.
        Main.ToolStripMenuItem6.PerformClick()
        Assert.False(Main.Timer.Enabled)
        Assert.Contains("免打扰模式中", Main.LblSoftName.Text)
        Main.ToolStripMenuItem6.PerformClick()
        Assert.True(Main.Timer.Enabled)
        ' Turning the mode off must bring the label back to exactly its plain text.
        Assert.Equal("Easyintimer(轻松记)1.07", Main.LblSoftName.Text)
    End Sub

    <Fact>
    Public Sub AboutScrollsItsTextAndClosesOnAClick()
        StartProgram()
        Cursor.Position = Drawing.Point.Empty ' the text stops scrolling under the mouse
        Main.Btnabout.PerformClick()
        Dim about As Frmabout = Easyintimer.My.MyProject.Forms.Frmabout
        Assert.True(about.Visible)
        Assert.NotNull(about.PicQun.Image)
        Dim top As Integer = about.Txtagreemen.Top
        ' Messages are pumped for up to two seconds so the form's timer can tick and move the
        ' text; without DoEvents it would never fire.
        Dim deadline As Date = Now.AddSeconds(2)
        Do While about.Txtagreemen.Top = top And Now < deadline
            Application.DoEvents()
        Loop
        Assert.True(about.Txtagreemen.Top < top)

        ' A mouse click anywhere on the form should hide it.
        GetType(Form).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(about, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
        Assert.False(about.Visible)
    End Sub

    <Fact>
    Public Sub HelpWithoutItsFileSaysSo()
        StartProgram()
        Main.帮助ToolStripMenuItem.PerformClick()
        ' The message box closer records each box's text, so exactly one box with this text must
        ' have appeared.
        Assert.Equal({"找不到帮助文件!"}, Messages)
    End Sub
End Class
