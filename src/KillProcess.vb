Option Compare Text
Module KillProcess
    Public Declare Function OpenProcess Lib "kernel32" (ByVal dwDesiredAccess As Integer, ByVal bInheritHandle As Integer, ByVal dwProcessId As Integer) As Integer 'Windows API函数声明
    Public Declare Function CloseHandle Lib "kernel32" (ByVal hObject As Integer) As Integer 'Windows API函数声明
    Public Declare Function QueryFullProcessImageName Lib "kernel32" Alias "QueryFullProcessImageNameA" (ByVal hProcess As Integer, ByVal dwFlags As Integer, ByVal lpExeName As String, ByRef lpdwSize As Integer) As Boolean 'Windows API函数声明
    Public Const PROCESS_ALL_ACCESS As Integer = &H1F0FFF
    Public Const PROCESS_NAME_NATIVE = 1

    Public Function GetProcessPathName(ByVal PID As Integer) As String
        Dim ExePathName As String
        Dim ExePathNameLen As Integer = 1024
        ExePathName = Space(ExePathNameLen)
        Dim lHwndProcess As Long = OpenProcess(PROCESS_ALL_ACCESS, 0, PID)
        ' Flag 1 asks for the native device path form, not a drive-letter path.
        QueryFullProcessImageName(lHwndProcess, PROCESS_NAME_NATIVE, ExePathName, ExePathNameLen)
        CloseHandle(lHwndProcess)
        ' The size comes back as the length of the path written.
        Return Left(ExePathName, ExePathNameLen)
    End Function

    ''' <summary>
    ''' Kills every process whose name matches ExeName. Option Compare Text makes the match ignore
    ''' case. ProcessName has no ".exe", so ExeName must omit it too.
    ''' </summary>
    Public Sub KillChoosedProcess(ByVal ExeName As String)
        Dim ProcessList As Process() = Process.GetProcesses
        Dim proc As Process
        For Each proc In ProcessList
            ' A process that cannot be read or killed is skipped, and the loop goes on to the
            ' rest.
            Try
                Debug.Print("进程名：" & proc.ProcessName)
                If proc.ProcessName = ExeName Then
                    proc.Kill()
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub
End Module
