Imports System.IO
Imports System.Text

' Form4's handlers for the events its twins in Form2 and Form3 handle on the same controls.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each showing restores the settings of the last run from CurDir\wsb_ems.dat, as Form3 does
    ''' with wsr_ems.dat, then offers only the planes whose width is not zero, as Transfer does.
    ''' </summary>
    Private Sub Form4_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible = False Then Exit Sub
        Try
            Me.Text = "Wsb_ems / \" & Fcap & " / Source setting"
            Dim fn As String = CurDir & "\wsb_ems.dat"
            If File.Exists(fn) Then
                If New FileInfo(fn).Length <> 0 Then
                    ' Data lines 2, 6 and 8 (0-based) in 10-character columns, as Run writes them.
                    Dim l() As String = File.ReadAllLines(fn, Encoding.GetEncoding("shift_jis"))
                    NumericUpDown_G1.Text = l(2).Substring(0, 10).Trim
                    TextBox_G2.Text = l(2).Substring(10, 10).Trim
                    ListBox_G3.SelectedIndex = CInt(l(2).Substring(20, 10))
                    NumericUpDown_G4.Text = l(2).Substring(30, 10).Trim
                    NumericUpDown_G5.Text = l(2).Substring(40, 10).Trim
                    ListBox_G6.SelectedIndex = CInt(l(2).Substring(50, 10))
                    TextBox_I1.Text = l(6).Substring(0, 10).Trim
                    TextBox_I2.Text = l(6).Substring(10, 10).Trim
                    TextBox_I3.Text = l(6).Substring(20, 10).Trim
                    ListBox_I4.SelectedIndex = CInt(l(6).Substring(30, 10))
                    TextBox_I5.Text = l(8).Substring(0, 10).Trim
                    TextBox_I6.Text = l(8).Substring(10, 10).Trim
                    TextBox_I7.Text = l(8).Substring(20, 10).Trim
                    TextBox_I8.Text = l(8).Substring(30, 10).Trim
                    TextBox_I9.Text = l(8).Substring(40, 10).Trim
                    TextBox_Ia.Text = l(8).Substring(50, 10).Trim
                    TextBox_Ib.Text = l(8).Substring(60, 10).Trim
                    ListBox_Ic.SelectedIndex = CInt(l(8).Substring(70, 10))
                End If
            Else
                ListBox_G3.SelectedIndex = 0 : ListBox_G6.SelectedIndex = 0
                ListBox_I4.SelectedIndex = 0 : ListBox_Ic.SelectedIndex = 0
            End If

            ' A width that rounds to 0.0 at four decimals switches its plane and inputs off.
            Dim x As Boolean = Single.Parse(CSng(Form1.TextBox_A1.Text).ToString("##0.0###")) <> 0
            Dim y As Boolean = Single.Parse(CSng(Form1.TextBox_A2.Text).ToString("##0.0###")) <> 0
            RadioButton_yz.Enabled = True
            RadioButton_xz.Enabled = True
            If x Then RadioButton_xz.Checked = True Else RadioButton_yz.Checked = True
            RadioButton_yz.Enabled = y Or Not x
            RadioButton_xz.Enabled = x
            Form1.TextBox_S3.Enabled = x : TextBox_I5.Enabled = x : TextBox_I7.Enabled = x : TextBox_I9.Enabled = x
            Form1.TextBox_S4.Enabled = y : TextBox_I6.Enabled = y : TextBox_I8.Enabled = y : TextBox_Ia.Enabled = y
            TextBox_I3.Enabled = x And y
        Catch ex As Exception
            MessageBox.Show(msg1_c08, "Caution", MessageBoxButtons.OK)
        End Try
    End Sub

    ' Closing by the window frame takes the way of Return, as Form2 and Form3 do.
    Private Sub Form4_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Form1.Button_draw.Enabled = True
        Button_Return.PerformClick()
    End Sub

    Private Sub Serial_Click(sender As Object, e As EventArgs) Handles Serial.Click
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form8.Show()
        Form8.BringToFront()
        Form8.ListBox1.SelectedIndex = Form1.ListBox1.SelectedIndex
        Form8.RadioButton_nothing.Checked = True
    End Sub

    Private Sub RadioButton_xz_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_xz.CheckedChanged, RadioButton_yz.CheckedChanged
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
    End Sub

    ''' <summary>
    ''' The kl choice: the B row whose 1-based number is the value gets kl 1, every other row 0.
    ''' "c" rows are left as they are.
    ''' </summary>
    Private Sub NumericUpDown_B1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_B1.ValueChanged
        If NumericUpDown_B1.Value > Form1.HScrolledListBox_B.Items.Count Then
            NumericUpDown_B1.Value = Form1.HScrolledListBox_B.Items.Count
        End If
        Dim s, kl As String
        For n As Integer = 0 To Form1.HScrolledListBox_B.Items.Count - 1
            s = CStr(Form1.HScrolledListBox_B.Items(n))
            If s.Substring(0, 1) = "c" Then Continue For
            If (n + 1) = NumericUpDown_B1.Value Then kl = "1" Else kl = "0"
            Form1.HScrolledListBox_B.Items(n) = Strings.Right((n + 1).ToString("###0"), 4).PadLeft(4) & s.Substring(4, 1) & kl.PadLeft(3) & s.Substring(8)
        Next
        Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub NumericUpDown_G1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_G1.ValueChanged, NumericUpDown_G4.ValueChanged
        Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub TextBox_I1_TextChanged(sender As Object, e As EventArgs) Handles TextBox_I1.TextChanged, TextBox_I5.TextChanged, TextBox_Ib.TextChanged
        If sender.Text <> "-" Then Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    ''' <summary>
    ''' Help for the kl number, as Form3 gives it: shown when the value is the one of the previous
    ''' double-click.
    ''' </summary>
    Private Sub NumericUpDown_B1_DoubleClick(sender As Object, e As EventArgs) Handles NumericUpDown_B1.DoubleClick
        If NumericUpDown_B1.Value = nvalue Then
            Form7.Hide()
            Form9.Hide()
            Form10.Hide()
            Form7.Show()
            Form7.StartPosition = FormStartPosition.Manual
            Form7.Location = Me.Location + New Point(285, 0)
            Form7.PictureBox1.Height = 0
            Form7.TextBox1.Text = msg1_b00
            kfrm = 4
            Scl7()
            Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
        End If
        nvalue = CInt(NumericUpDown_B1.Value)
    End Sub

    ''' <summary>
    ''' Help for kap: index 0 uses 4_i12 and msg4_i12, index 1 the "a" variant.
    ''' </summary>
    Private Sub ListBox_Ic_DoubleClick(sender As Object, e As EventArgs) Handles ListBox_Ic.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(285, 0)
        Dim path As String = ""
        If ListBox_Ic.SelectedIndex = 0 Then
            path = CurDir + "\picture\4_i12.png"
            Form7.TextBox1.Text = msg4_i12
        ElseIf ListBox_Ic.SelectedIndex = 1 Then
            path = CurDir + "\picture\4_i12a.png"
            Form7.TextBox1.Text = msg4_i12a
        End If
        kfrm = 4
        If File.Exists(path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Bitmap.FromFile(path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New FileStream(path, FileMode.Open, FileAccess.Read), img As Image = Bitmap.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox2.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' The viewer: each item names its file in CurDir, with msg4_t00 to msg4_t15 as its text.
    ''' Items 3 to 15 can be drawn, and items 3 to 14 have a picture 4_tNN.png.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        Dim k As Integer = ListBox2.SelectedIndex
        kfrm = 4
        If k < 0 Then
            View9(Me, 285, "", Form9.TextBox1.Text, "", False)
        Else
            View9(Me, 285, CurDir & "\" & CStr(ListBox2.Items(k)), {msg4_t00, msg4_t01, msg4_t02, msg4_t03, msg4_t04, msg4_t05, msg4_t06, msg4_t07,
                msg4_t08, msg4_t09, msg4_t10, msg4_t11, msg4_t12, msg4_t13, msg4_t14, msg4_t15}(k),
                If(k >= 3 And k <= 14, CurDir & "\picture\4_t" & k.ToString("00") & ".png", ""), k >= 3)
        End If
    End Sub

    Private Sub ListBox2_MouseEnter(sender As Object, e As EventArgs) Handles ListBox2.MouseEnter
        Dim CP As Point = Me.PointToClient(Cursor.Position)
        ToolTip1.Show(msg4_06, Me, ListBox2.Right, CP.Y + 20, 3000)
        ListBox2.Height = 245
    End Sub

    Private Sub ListBox2_MouseLeave(sender As Object, e As EventArgs) Handles ListBox2.MouseLeave
        ListBox2.Height = 34
        ToolTip1.Show("", Me, ListBox2.Right, 20, 30)
    End Sub

    ' ListBox2 and ListBox_G3: white rows, the selected one PeachPuff, black text.
    Private Sub ListBox2_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBox2.DrawItem, ListBox_G3.DrawItem
        Row_draw(sender, e)
    End Sub
End Class
