' Stand-in for wsbch.exe, the outside batch runner that Wsems' Sequence window (Form8) starts as
' "wsbch.exe <folder> <file> <file> ...". It runs no solver: it only shows the folder and files it
' was given, and stays open until closed.
Imports System
Imports System.Windows.Forms

Module Wsbch
    Sub Main(args As String())
        Dim f As New Form With {.Text = "wsbch (stand-in)", .Width = 400, .Height = 300}
        Dim t As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill}
        t.Text = "folder: " & If(args.Length > 0, args(0), "") & vbCrLf & String.Join(vbCrLf, args, Math.Min(1, args.Length), Math.Max(0, args.Length - 1))
        f.Controls.Add(t)
        Application.Run(f)
    End Sub
End Module
