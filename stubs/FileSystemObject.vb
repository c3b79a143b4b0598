' Stand-in for the COM object Scripting.FileSystemObject, which can't be had on this machine:
' only GetFile(path).Size, the one member the programs call.
Namespace Scripting

    Public Class FileSystemObject
        Public Function GetFile(path As String) As File
            If Not IO.File.Exists(path) Then Throw New IO.FileNotFoundException(path)
            Return New File With {.Size = New IO.FileInfo(path).Length}
        End Function
    End Class

    Public Class File
        Public Property Size As Long
    End Class

End Namespace

