' Stand-in for the kernel32 functions the program calls through kj_HFVariable_v08: OpenProcess,
' GetExitCodeProcess and CloseHandle (kj_StartExe waits for a program started with Shell), Sleep and GetVersionEx.
Public Module kernel32
    Public Const STILL_ACTIVE As Integer = &H103
    Private ReadOnly procs As New Dictionary(Of Integer, Process)

    ' The handle is the process id; a process that already ended reads as exited with code 0.
    Public Function OpenProcess(ByVal dwDesiredAccess As Integer, ByVal bInheritHandle As Integer, ByVal dwProcessId As Integer) As Integer
        If dwProcessId = 0 Then Return 0
        Dim p As Process = Nothing
        Try
            p = Process.GetProcessById(dwProcessId)
        Catch
        End Try
        procs(dwProcessId) = p
        Return dwProcessId
    End Function

    Public Function GetExitCodeProcess(ByVal hProcess As Integer, ByRef lpExitCode As Integer) As Integer
        Dim p As Process = Nothing
        If Not procs.TryGetValue(hProcess, p) Then Return 0
        lpExitCode = 0
        Try
            If p IsNot Nothing AndAlso Not p.HasExited Then
                lpExitCode = STILL_ACTIVE
            ElseIf p IsNot Nothing Then
                lpExitCode = p.ExitCode
            End If
        Catch
        End Try
        If lpExitCode <> STILL_ACTIVE Then procs.Remove(hProcess)
        Return 1
    End Function

    Public Function CloseHandle(ByVal hObject As Integer) As Integer
        procs.Remove(hObject)
        Return 1
    End Function

    Public Sub Sleep(ByVal dwMilliseconds As Integer)
        Threading.Thread.Sleep(dwMilliseconds)
    End Sub

    ' Fills an OSVERSIONINFO-like structure (fields dwMajorVersion, dwMinorVersion, dwBuildNumber,
    ' dwPlatformId, szCSDVersion) from Environment.OSVersion.
    Public Function GetVersionEx(Of T As Structure)(ByRef lpVersionInformation As T) As Integer
        Dim box As ValueType = lpVersionInformation ' not Object: VB would copy the boxed value on every call
        Dim v = Environment.OSVersion
        Dim values As New Dictionary(Of String, Object) From {{"dwMajorVersion", v.Version.Major}, {"dwMinorVersion", v.Version.Minor},
            {"dwBuildNumber", v.Version.Build}, {"dwPlatformId", CInt(v.Platform)}, {"szCSDVersion", v.ServicePack}}
        For Each f In box.GetType().GetFields()
            If values.ContainsKey(f.Name) Then f.SetValue(box, Convert.ChangeType(values(f.Name), f.FieldType))
        Next
        lpVersionInformation = CType(box, T)
        Return 1
    End Function
End Module
