Imports Easyintimer
Imports System.Diagnostics

''' <summary>
''' Timed operations made in Frmset's operation layout, and run by Control.
''' </summary>
Public Class OperationTests
    Inherits ProgramTest

    ''' <summary>
    ''' The script writes this file, and its appearance shows that a process really started.
    ''' </summary>
    Private ReadOnly Mark As String = IO.Path.Combine(IO.Path.GetTempPath, "easyintimer-ran.txt")
    Private ReadOnly Script As String = IO.Path.Combine(IO.Path.GetTempPath, "easyintimer-op.sh")

    Public Sub New()
        File.Delete(Mark)
        ' The script echoes its arguments into Mark, so the file's content shows exactly what was
        ' passed.
        File.WriteAllText(Script, "#!/bin/sh" & vbLf & "echo ""$@"" > " & Mark & vbLf)
        ' Waiting for chmod makes the script runnable before any test body starts it.
        Process.Start("chmod", "+x " & Script).WaitForExit()
    End Sub

    Private Function MarkWritten() As Boolean
        Dim deadline As Date = Now.AddSeconds(5)
        ' The started process writes the file on its own schedule, so this polls every 50 ms for
        ' up to five seconds. False means the file never appeared.
        Do Until File.Exists(Mark) OrElse Now > deadline
            Threading.Thread.Sleep(50)
        Loop
        Return File.Exists(Mark)
    End Function

    Private Sub LoadOperation(ByVal lines As String)
        ' Each test writes a single item and appends its own operation keys after the shared
        ' fields.
        WriteRemind("tipssort=3|name=op|tipstext=|tipstime=每天23:30|isvalid=有效|tipstype=2|" & lines)
        StartProgram()
    End Sub

    <Fact>
    Public Sub NewOpenOperationIsSavedListedAndRunAtOnce()
        StartProgram()
        Main.BtnOperation.PerformClick()
        Main.BtnNew.PerformClick()
        Setform.Txtname.Text = "run script"
        Setform.TxtChooseApp.Text = Script
        ' Tomorrow's date keeps the scheduled time from passing while the test runs.
        Setform.DTDate.Value = Now.AddDays(1)
        Setform.ChkWarning.Checked = False
        Setform.TxtOpenAppArg.Text = "now"
        ' BtnRun starts the program at once without saving; the mark is checked before Btnok is
        ' ever pressed.
        Setform.BtnRun.PerformClick()
        Assert.True(MarkWritten())
        Assert.Equal("now", File.ReadAllText(Mark).Trim)

        Setform.Btnok.PerformClick()
        Assert.Equal("3", Ini("tips1", "tipssort"))
        Assert.Equal("1", Ini("tips1", "Operationstype"))
        Assert.Equal(Script, Ini("tips1", "OperationsCommand"))
        ' The list row joins the name, the date with its time, and the third column.
        Assert.Equal({"run script|" & Now.AddDays(1).ToString("yyyy/MM/dd") & " " & Setform.DTTime.Value.ToString("HH:mm") & "|有效"}, Rows(Main.LvwOperation))
    End Sub

    <Fact>
    Public Sub OperationStartOpensTheProgramWithItsArguments()
        ' OperationsCommandArg holds both words, and the script echoes them back as the single
        ' line x y.
        LoadOperation("Operationstype=1|OperationsTipsEarly=0|OperationsCommand=" & Script & "|OperationsCommandArg=x y")
        Control.OperationStart(0)
        Assert.True(MarkWritten())
        Assert.Equal("x y", File.ReadAllText(Mark).Trim)
    End Sub

    <Fact>
    Public Sub OperationStartEndsTheProcessesOfTheNamedProgram()
        ' A name with more than one dot loses only its extension: the process is "eit.sleeper".
        Dim copy As String = IO.Path.Combine(IO.Path.GetTempPath, "eit.sleeper.exe")
        ' A copy of sleep with a two-dot name, running for 30 seconds, is still alive when the
        ' operation acts.
        File.Copy("/bin/sleep", copy, True)
        Dim sleeper As Process = Process.Start(copy, "30")
        Threading.Thread.Sleep(200)
        LoadOperation("Operationstype=2|OperationsTipsEarly=0|OperationsCommand=" & copy)
        Control.OperationStart(0)
        ' This passes only if the process was ended long before its 30 seconds ran out.
        Assert.True(sleeper.WaitForExit(5000))
    End Sub

    <Fact>
    Public Sub WarningWindowRunsTheOperationOnOkAndNothingOnCancel()
        LoadOperation("Operationstype=1|OperationsTipsEarly=1|OperationsCommand=" & Script & "|tipsmusic=一生所爱.mp3|tipsmusictype=1")
        ' itmnumber 0 points the window at the single loaded item.
        Dim cancelled As New FrmTipsEarly With {.itmnumber = 0}
        cancelled.Show()
        cancelled.BtnCancle.PerformClick()
        ' Cancel must start nothing; this check waits the full five seconds before it gives False.
        Assert.False(MarkWritten())

        Dim early As New FrmTipsEarly With {.itmnumber = 0}
        early.Show()
        early.BtnOk.PerformClick()
        Assert.True(MarkWritten())
        ' OK runs the operation and then disposes the window.
        Assert.True(early.IsDisposed)
    End Sub
End Class
