' Stand-in for the Windows kernel32 functions OpenProcess, GetExitCodeProcess and CloseHandle, with
' which Wsems waits for the solvers it starts with Shell. Built on System.Diagnostics.Process: the
' process id serves as the handle; the exit code is STILL_ACTIVE (&H103) while the process runs.
Imports System.Diagnostics

Public Module Kernel32

    Private ReadOnly procs As New Dictionary(Of Long, Process)

    Public Function OpenProcess(dwDesiredAccess As Long, bInheritHandle As Boolean, dwProcessId As Long) As Long
        Try
            procs(dwProcessId) = Process.GetProcessById(CInt(dwProcessId))
        Catch ex As ArgumentException
            Return 0   ' already gone
        End Try
        Return dwProcessId
    End Function

    Public Function GetExitCodeProcess(hProcess As Long, ByRef lpExitCode As Long) As Long
        Dim p As Process = Nothing
        If Not procs.TryGetValue(hProcess, p) Then Return 0
        p.Refresh()
        If Not p.HasExited Then
            lpExitCode = &H103
        Else
            Try
                lpExitCode = p.ExitCode
            Catch ex As InvalidOperationException
                lpExitCode = 0   ' not a child of this process: its code can't be read
            End Try
        End If
        Return 1
    End Function

    Public Function CloseHandle(hObject As Long) As Long
        Dim p As Process = Nothing
        If Not procs.TryGetValue(hObject, p) Then Return 0
        p.Dispose()
        procs.Remove(hObject)
        Return 1
    End Function
End Module
