Option Compare Text
Imports Easyintimer.SystemManager
''' <summary>
''' Runs the timed operations. The Windows functions it calls stand in stubs/.
''' </summary>
Module Control
    '执行操作
    Public Sub OperationStart(ByVal itm As Integer)
        ' Holds the process name derived from the file path; only the close case uses it.
        Dim str As String
        ' The With block looks up tipsclass(itm) once, so itm is a zero-based index. An
        ' Operationstype outside 1 to 8 matches no Case and does nothing.
        With tipsclass(itm)
            Select Case .Operationstype
                Case 1 '定时打开
                    OpenExeOrFile(.OperationsCommand, .OperationsCommandArg)
                Case 2 '定时关闭
                    ' Strips the folder and then the last extension to get a process name. For
                    ' example, "C:\Tools\notepad.exe" gives "notepad.exe", InStrRev returns 8, and
                    ' Substring(0, 7) leaves "notepad". A name with no dot passes through whole.
                    str = IO.Path.GetFileName(.OperationsCommand)
                    If InStrRev(str, ".") > 0 Then
                        str = str.Substring(0, InStrRev(str, ".") - 1)
                    End If
                    KillChoosedProcess(str)
                Case 3 '关机
                    ' Cases 3 to 7 all pass force as True.
                    ExitWindows(RestartOptions.ShutDown, True)
                Case 4 '重启
                    ExitWindows(RestartOptions.Reboot, True)
                Case 5 '注销
                    ExitWindows(RestartOptions.LogOff, True)
                Case 6 '锁定
                    LockWorkStation()
                Case 7 '休眠
                    ExitWindows(RestartOptions.Hibernate, True)
                Case 8 '关闭显示器
                    SendMessage(&HFFFF, &H112, &HF170, 2)
            End Select
        End With
    End Sub
    '打开程序或文件
    Public Sub OpenExeOrFile(ByVal FileName As String, ByVal Arguments As String)
        Process.Start(FileName, Arguments)
    End Sub
    '关机、重启、注销、挂起、休眠
    Public Sub ExitWindows(ByVal how As RestartOptions, ByVal force As Boolean)
        Select Case how
            Case RestartOptions.Suspend
                SetSuspendState(False, force, False)
            Case RestartOptions.Hibernate
                SetSuspendState(True, force, False)
            Case Else
                ' Every option other than Suspend and Hibernate goes to ExitWindowsEx with the
                ' enum value as the flag, plus 4 when force is True.
                ExitWindowsEx(how + If(force, 4, 0), 0)
        End Select
    End Sub
End Module
