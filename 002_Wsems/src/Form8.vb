Imports System.IO

''' <summary>
''' Sequence: from the chosen solver's input as last written in CurDir (wsf.dat, wsr.dat or
''' wsb.dat), makes NumericUpDown1 files in which one parameter takes the values TextBox1,
''' TextBox1 + TextBox2, ... Save writes them into the folder of TextBox3; Wsbch hands that
''' folder to the batch runner.
''' </summary>
Public Class Form8
    Private stxt As New List(Of String)     'contents of the files listed in ListBox_name
    Private sfld As String = ""             'folder confirmed with Enter ("" = not confirmed)
    Private pid As Integer                  'wsbch started last

    Private Sub Convert_Click(sender As Object, e As EventArgs) Handles Convert.Click
        Dim sn As String = "wsf"
        If ListBox1.SelectedIndex = 1 Then sn = "wsr"
        If ListBox1.SelectedIndex = 2 Then sn = "wsb"
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")
        Dim lines() As String = Split(File.ReadAllText(CurDir() & "\" & sn & ".dat", enc), vbCrLf)
        Dim tag As String = ""
        If RadioButton_Lam.Checked Then tag = "Lam"
        If RadioButton_th.Checked Then tag = "th"
        If RadioButton_an.Checked Then tag = "an"
        If RadioButton_tk.Checked Then tag = "tk"
        ' Material number (an) or layer numbers (tk), separated by commas or spaces.
        Dim nos As List(Of Integer) = TextBox_tk.Text.Split(New Char() {","c, " "c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(x) CInt(x)).ToList()

        ListBox_name.Items.Clear()
        stxt.Clear()
        For i As Integer = 0 To CInt(NumericUpDown1.Value) - 1
            Dim sv As String = (Val(TextBox1.Text) + i * Val(TextBox2.Text)).ToString(If(tag = "th", "###0.0##", "##0.0###")).Trim
            Dim s() As String = CType(lines.Clone(), String())
            Dim blk As String = ""
            For j As Integer = 1 To s.Length - 1
                If s(j).StartsWith("*") Then
                    blk = Mid(s(j), 1, 4)                           '"* km" M rows, "* kb" B rows
                ElseIf s(j - 1).Contains("Lam(um)") Then
                    If tag = "Lam" Then s(j) = Fld(s(j), 0, 10, sv)  'Lam 0-9
                    If tag = "th" Then s(j) = Fld(s(j), 10, 10, sv)  'th 10-19
                ElseIf tag = "an" And blk = "* km" AndAlso s(j).Length >= 30 AndAlso nos.Contains(CInt(Val(s(j).Substring(0, 4)))) Then
                    s(j) = Fld(s(j), 20, 10, sv)                    'an 20-29
                ElseIf tag = "tk" And blk = "* kb" AndAlso s(j).Length >= 25 AndAlso nos.Contains(CInt(Val(s(j).Substring(0, 4)))) Then
                    s(j) = Fld(s(j), 16, 9, sv)                     'tk 16-24
                End If
            Next
            ListBox_name.Items.Add(sn & "_" & tag & sv & ".dat")
            stxt.Add(Join(s, vbCrLf))
        Next
    End Sub

    ' Puts v right-aligned into columns p to p+n-1 of s.
    Private Function Fld(s As String, p As Integer, n As Integer, v As String) As String
        Return s.Substring(0, p) & v.PadLeft(n) & s.Substring(p + n)
    End Function

    Private Sub TextBox3_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            sfld = TextBox3.Text.Trim
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        sfld = ""
    End Sub

    Private Sub Save_Click(sender As Object, e As EventArgs) Handles Save.Click
        If sfld = "" Then
            MessageBox.Show(msg8_c02, "Caution", MessageBoxButtons.OK)
            Exit Sub
        End If
        Directory.CreateDirectory(sfld)
        For i As Integer = 0 To stxt.Count - 1
            File.WriteAllText(sfld & "\" & ListBox_name.Items(i), stxt(i), System.Text.Encoding.GetEncoding("shift_jis"))
        Next
    End Sub

    Private Sub Wsbch_Click(sender As Object, e As EventArgs) Handles Wsbch.Click
        If sfld = "" Then
            MessageBox.Show(msg8_c02, "Caution", MessageBoxButtons.OK)
            Exit Sub
        End If
        Try
            If pid <> 0 AndAlso Not Process.GetProcessById(pid).HasExited Then
                MessageBox.Show(msg8_c01, "Caution", MessageBoxButtons.OK)
                Exit Sub
            End If
        Catch ex As ArgumentException                                          'already ended
        End Try
        pid = Shell("""" & CurDir() & "\wsbch.exe"" """ & sfld & """ " & Join(ListBox_name.Items.Cast(Of String).ToArray(), " "), AppWinStyle.NormalFocus)
    End Sub

    Private Sub Button_Return_Click(sender As Object, e As EventArgs) Handles Button_Return.Click
        Me.Hide()
    End Sub
End Class
