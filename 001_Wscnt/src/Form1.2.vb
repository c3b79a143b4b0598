' Looks for another running process started from the same executable file as this one, returning
' the first match or Nothing.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "ProcessManage"
    '前プロセスの取得
    Public Shared Function GetPreviousProcess() As Process
        Dim myProcess As Process = Process.GetCurrentProcess()
        Dim p As Process

        For Each p In Process.GetProcessesByName(myProcess.ProcessName)
            If p.Id <> myProcess.Id Then

                'パスの文字列で比較
                Try
                    ' Paths are compared ignoring case. Processes whose modules cannot be read are
                    ' skipped.
                    If String.Compare(p.MainModule.FileName, myProcess.MainModule.FileName, True) = 0 Then
                        Return p
                    End If
                Catch ex As System.ComponentModel.Win32Exception
                    ' Modules of this process cannot be read; move on to the next one.
                End Try
            End If
        Next
        ' Reached when no other process shares this executable path.
        Return Nothing
    End Function

#End Region

End Class
