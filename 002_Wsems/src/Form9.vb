' Viewer of a solver input/output file: its description (TextBox1), path (TextBox3) and content
' (RichTextBox1).
Public Class Form9
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Hide()
    End Sub

    ' Copies the content; with CheckBox1 each run of spaces becomes one Tab, for a spreadsheet.
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim s As String = RichTextBox1.Text
        If s = "" Then Exit Sub
        If CheckBox1.Checked Then
            s = System.Text.RegularExpressions.Regex.Replace(s, "(?m)^ +| +$", "")
            s = System.Text.RegularExpressions.Regex.Replace(s, " +", vbTab)
        End If
        Clipboard.SetText(s)
    End Sub

    ' Draws the file in wscnt, started with the file's name as its mode (i_xy, a_xz, i_far, ...).
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Shell("""" & CurDir() & "\wscnt.exe"" " & System.IO.Path.GetFileNameWithoutExtension(Fname()) & " 0 0 " & CStr(kuse), AppWinStyle.NormalFocus)
    End Sub

    ' Under Mono a hidden control anchored to the bottom stays where it was when the height changes:
    ' the bottom row is put back on Button1's row.
    Private Sub Form9_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Button2.Top = Button1.Top : Button4.Top = Button1.Top : CheckBox1.Top = Button1.Top + 2
    End Sub

    ' The file name in TextBox3, whichever separator the path has.
    Private Function Fname() As String
        Return TextBox3.Text.Substring(TextBox3.Text.LastIndexOfAny("\/".ToCharArray) + 1)
    End Function
End Class
