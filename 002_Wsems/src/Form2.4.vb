' Shows help in Form7 when one of Form2's input controls is double-clicked, and marks the Run
' control when some selections change. Each help handler hides Form7, Form9 and Form10, then shows
' Form7 305 pixels to the right of Form2. It loads a per-control PNG from the picture folder under
' the current directory and writes a per-control msg2_ string into Form7.TextBox1, then sets kfrm
' to 2, calls Scl7 and sizes Form7 to fit. Text-box handlers open help on every double-click.
' Numeric up-down handlers open it only when their value equals the shared nvalue, and then each
' overwrites nvalue with its own value. Check-box and list-box change handlers tint Run pink, and
' the G1 list also switches which of L6 and L7 is enabled.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the help for I7; the handlers below repeat these steps and differ only in the PNG
    ''' name, the msg2_ string and, for numeric controls, the nvalue gate.
    ''' </summary>
    Private Sub TextBox_I7_doubleclick(sender As Object, e As EventArgs) Handles TextBox_I7.DoubleClick
        ' Hiding all three forms before Show leaves Form7 as the only one of them visible, and
        ' Show after Hide puts Form7 up again even if it was already open.
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        ' The offset keeps Form7's top edge level with Form2 and moves its left edge 305 pixels
        ' right; Form2 at (100, 50) puts Form7 at (405, 50).
        Form7.Location = Location + New Size(305, 0)

        ' CurDir is the process's current working directory, so the picture folder is looked up
        ' relative to wherever the program was started from; a missing file takes the Else branch.
        Dim F7 As String = CurDir & "\picture\2_i07.png"
        If System.IO.File.Exists(F7) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            ' The previous image is kept and disposed only after the new one is assigned, so the
            ' PictureBox is never left pointing at a disposed image.
            Dim oldImg As System.Drawing.Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(F7)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            ' A second copy of the picture is opened from a stream just to read its size and is
            ' released at End Using; the displayed copy from FromFile stays. With a box 280 wide
            ' and an 800x600 picture the height becomes 280*600/800 = 210.
            Using fs As New System.IO.FileStream(F7, IO.FileMode.Open, IO.FileAccess.Read), img = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            ' With no picture the box collapses to zero height, so the form height below reduces
            ' to the text box plus 42.
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg2_i07
        ' Every help handler sets kfrm to 2 before calling Scl7.
        kfrm = 2
        Call Scl7()
        ' Read after Scl7, so whatever text-box height exists after that call is used. With a
        ' 120-high text box and the 210-high picture, Form7 becomes 120 + 210 + 42 = 372 high.
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

    End Sub
    ''' <summary>
    ''' Same steps for I8, using 2_i08.png and msg2_i08.
    ''' </summary>
    Private Sub TextBox_I8_doubleclick(sender As Object, e As EventArgs) Handles TextBox_I8.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Location + New Size(305, 0)

        Dim F7 As String = CurDir & "\picture\2_i08.png"
        If System.IO.File.Exists(F7) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(F7)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(F7, IO.FileMode.Open, IO.FileAccess.Read), img = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg2_i08
        kfrm = 2
        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

    End Sub
    ''' <summary>
    ''' Same steps for I9, using 2_i09.png and msg2_i09.
    ''' </summary>
    Private Sub TextBox_I9_doubleclick(sender As Object, e As EventArgs) Handles TextBox_I9.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Location + New Size(305, 0)

        Dim F7 As String = CurDir & "\picture\2_i09.png"
        If System.IO.File.Exists(F7) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(F7)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(F7, IO.FileMode.Open, IO.FileAccess.Read), img = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg2_i09
        kfrm = 2
        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

    End Sub
    ''' <summary>
    ''' The control suffix a pairs with the 10 files: 2_i10.png and msg2_i10.
    ''' </summary>
    Private Sub TextBox_Ia_doubleclick(sender As Object, e As EventArgs) Handles TextBox_Ia.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Location + New Size(305, 0)

        Dim F7 As String = CurDir & "\picture\2_i10.png"
        If System.IO.File.Exists(F7) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(F7)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(F7, IO.FileMode.Open, IO.FileAccess.Read), img = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg2_i10
        kfrm = 2
        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

    End Sub
    ''' <summary>
    ''' Help opens only on a double-click whose value already equals nvalue. With the value at 3 and
    ''' nvalue at 5, the first double-click only stores 3 and the second one opens help. Because
    ''' nvalue is shared by every numeric handler, double-clicking SC2 holding 3 right afterwards
    ''' opens its help at once.
    ''' </summary>
    Private Sub NumericUpDown_SC1_doubleclick(sender As Object, e As EventArgs) Handles NumericUpDown_SC1.DoubleClick
        ' The Decimal Value is compared with nvalue as it stands, without rounding.
        If NumericUpDown_SC1.Value = nvalue Then
            Form7.Hide()
            Form9.Hide()
            Form10.Hide()
            Form7.Show()
            Form7.StartPosition = FormStartPosition.Manual
            Form7.Location = Location + New Size(305, 0)

            Dim F7 As String = CurDir & "\picture\2_sc01.png"
            If System.IO.File.Exists(F7) Then
                Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
                Dim oldImg As Image = Form7.PictureBox1.Image
                Form7.PictureBox1.Image = System.Drawing.Image.FromFile(F7)
                If oldImg IsNot Nothing Then oldImg.Dispose()
                Using fs As New System.IO.FileStream(F7, IO.FileMode.Open, IO.FileAccess.Read), img = Image.FromStream(fs)
                    Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
                End Using
            Else
                Form7.PictureBox1.Height = 0
            End If

            Form7.TextBox1.Text = msg2_sc01
            kfrm = 2
            Call Scl7()
            Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
        End If
        ' Stored after the check on both branches, so a matching double-click leaves nvalue
        ' unchanged and a further double-click opens help again.
        nvalue = CInt(NumericUpDown_SC1.Value)
    End Sub
    ''' <summary>
    ''' SC2 follows the same two-step rule with 2_sc02.png and msg2_sc02.
    ''' </summary>
    Private Sub NumericUpDown_SC2_doubleclick(sender As Object, e As EventArgs) Handles NumericUpDown_SC2.DoubleClick
        If NumericUpDown_SC2.Value = nvalue Then
            Form7.Hide()
            Form9.Hide()
            Form10.Hide()
            Form7.Show()
            Form7.StartPosition = FormStartPosition.Manual
            Form7.Location = Location + New Size(305, 0)

            Dim F7 As String = CurDir & "\picture\2_sc02.png"
            If System.IO.File.Exists(F7) Then
                Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
                Dim oldImg As Image = Form7.PictureBox1.Image
                Form7.PictureBox1.Image = System.Drawing.Image.FromFile(F7)
                If oldImg IsNot Nothing Then oldImg.Dispose()
                Using fs As New System.IO.FileStream(F7, IO.FileMode.Open, IO.FileAccess.Read), img = Image.FromStream(fs)
                    Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
                End Using
            Else
                Form7.PictureBox1.Height = 0
            End If

            Form7.TextBox1.Text = msg2_sc02
            kfrm = 2
            Call Scl7()
            Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
        End If
        nvalue = CInt(NumericUpDown_SC2.Value)
    End Sub
    ''' <summary>
    ''' SC3 follows the same two-step rule with 2_sc03.png and msg2_sc03.
    ''' </summary>
    Private Sub NumericUpDown_SC3_doubleclick(sender As Object, e As EventArgs) Handles NumericUpDown_SC3.DoubleClick
        If NumericUpDown_SC3.Value = nvalue Then
            Form7.Hide()
            Form9.Hide()
            Form10.Hide()
            Form7.Show()
            Form7.StartPosition = FormStartPosition.Manual
            Form7.Location = Location + New Size(305, 0)

            Dim F7 As String = CurDir & "\picture\2_sc03.png"
            If System.IO.File.Exists(F7) Then
                Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
                Dim oldImg As Image = Form7.PictureBox1.Image
                Form7.PictureBox1.Image = System.Drawing.Image.FromFile(F7)
                If oldImg IsNot Nothing Then oldImg.Dispose()
                Using fs As New System.IO.FileStream(F7, IO.FileMode.Open, IO.FileAccess.Read), img = Image.FromStream(fs)
                    Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
                End Using
            Else
                Form7.PictureBox1.Height = 0
            End If

            Form7.TextBox1.Text = msg2_sc03
            kfrm = 2
            Call Scl7()
            Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
        End If
        nvalue = CInt(NumericUpDown_SC3.Value)
    End Sub
    ''' <summary>
    ''' Any toggle of F tints Run pink (RGB 255, 192, 192), the same colour the list-box handlers
    ''' below use; nothing in these handlers resets it.
    ''' </summary>
    Private Sub CheckBox_F_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_F.CheckedChanged

        Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub
    ''' <summary>
    ''' CInt rounds halves to even, so a value of 2.5 becomes 2. The first double-click stores 2 in
    ''' nvalue, and the second compares CInt(2.5) = 2 with 2 and opens help.
    ''' </summary>
    Private Sub NumericUpDown_F1_doubleclick(sender As Object, e As EventArgs) Handles NumericUpDown_F1.DoubleClick
        ' Same two-step rule as SC1. A fractional value here is compared after rounding.
        If CInt(NumericUpDown_F1.Value) = nvalue Then
            Form7.Hide()
            Form9.Hide()
            Form10.Hide()
            Form7.Show()
            Form7.StartPosition = FormStartPosition.Manual
            Form7.Location = Location + New Size(305, 0)

            Dim F7 As String = CurDir & "\picture\2_f01.png"
            If System.IO.File.Exists(F7) Then
                Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
                Dim oldImg As Image = Form7.PictureBox1.Image
                Form7.PictureBox1.Image = System.Drawing.Image.FromFile(F7)
                If oldImg IsNot Nothing Then oldImg.Dispose()
                Using fs As New System.IO.FileStream(F7, IO.FileMode.Open, IO.FileAccess.Read), img = Image.FromStream(fs)
                    Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
                End Using
            Else
                Form7.PictureBox1.Height = 0
            End If

            Form7.TextBox1.Text = msg2_f01
            kfrm = 2
            Call Scl7()
            Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
        End If
        ' nvalue receives the rounded value, the same one the comparison above uses.
        nvalue = CInt(NumericUpDown_F1.Value)

    End Sub
    ''' <summary>
    ''' Text-box handlers such as F2 neither read nor write nvalue, so a value stored by a numeric
    ''' control survives a double-click here.
    ''' </summary>
    Private Sub TextBox_F2_doubleclick(sender As Object, e As EventArgs) Handles TextBox_F2.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Location + New Size(305, 0)

        Dim F7 As String = CurDir & "\picture\2_f02.png"
        If System.IO.File.Exists(F7) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(F7)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(F7, IO.FileMode.Open, IO.FileAccess.Read), img = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg2_f02
        kfrm = 2
        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

    End Sub
    ''' <summary>
    ''' Same help steps for F3, using 2_f03.png and msg2_f03.
    ''' </summary>
    Private Sub TextBox_F3_doubleclick(sender As Object, e As EventArgs) Handles TextBox_F3.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Location + New Size(305, 0)

        Dim F7 As String = CurDir & "\picture\2_f03.png"
        If System.IO.File.Exists(F7) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(F7)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(F7, IO.FileMode.Open, IO.FileAccess.Read), img = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg2_f03
        kfrm = 2
        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

    End Sub
    ''' <summary>
    ''' SP1 uses the shared nvalue gate with 2_sp01.png and msg2_sp01.
    ''' </summary>
    Private Sub NumericUpDown_SP1_doubleclick(sender As Object, e As EventArgs) Handles NumericUpDown_SP1.DoubleClick
        If NumericUpDown_SP1.Value = nvalue Then
            Form7.Hide()
            Form9.Hide()
            Form10.Hide()
            Form7.Show()
            Form7.StartPosition = FormStartPosition.Manual
            Form7.Location = Location + New Size(305, 0)

            Dim F7 As String = CurDir & "\picture\2_sp01.png"
            If System.IO.File.Exists(F7) Then
                Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
                Dim oldImg As Image = Form7.PictureBox1.Image
                Form7.PictureBox1.Image = System.Drawing.Image.FromFile(F7)
                If oldImg IsNot Nothing Then oldImg.Dispose()
                Using fs As New System.IO.FileStream(F7, IO.FileMode.Open, IO.FileAccess.Read), img = Image.FromStream(fs)
                    Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
                End Using
            Else
                Form7.PictureBox1.Height = 0
            End If

            Form7.TextBox1.Text = msg2_sp01
            kfrm = 2
            Call Scl7()
            Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
        End If
        nvalue = CInt(NumericUpDown_SP1.Value)
    End Sub
    ''' <summary>
    ''' SP2 is a text box, so its help (2_sp02.png, msg2_sp02) opens on every double-click.
    ''' </summary>
    Private Sub TextBox_SP2_DoubleClick(sender As Object, e As EventArgs) Handles TextBox_SP2.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Location + New Size(305, 0)

        Dim F7 As String = CurDir & "\picture\2_sp02.png"
        If System.IO.File.Exists(F7) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(F7)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(F7, IO.FileMode.Open, IO.FileAccess.Read), img = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg2_sp02
        kfrm = 2
        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

    End Sub
    ''' <summary>
    ''' SP3 is a text box as well, using 2_sp03.png and msg2_sp03 with no nvalue gate.
    ''' </summary>
    Private Sub TextBox_SP3_doubleclick(sender As Object, e As EventArgs) Handles TextBox_SP3.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Location + New Size(305, 0)

        Dim F7 As String = CurDir & "\picture\2_sp03.png"
        If System.IO.File.Exists(F7) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(F7)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(F7, IO.FileMode.Open, IO.FileAccess.Read), img = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg2_sp03
        kfrm = 2
        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

    End Sub

    ''' <summary>
    ''' Decides which of L6 and L7 may be used. Only a change in G1 triggers this, and L1's current
    ''' selection is read here without being watched.
    ''' </summary>
    Private Sub ListBox_G1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox_G1.SelectedIndexChanged

        ' G1 at index 0 disables both L6 and L7, whatever L1 holds.
        If ListBox_G1.SelectedIndex = 0 Then
            ListBox_L6.Enabled = False
            ListBox_L7.Enabled = False
        ElseIf ListBox_L1.SelectedIndex = 0 Then
            ListBox_L6.Enabled = True
            ListBox_L7.Enabled = False
        Else
            ListBox_L6.Enabled = False
            ListBox_L7.Enabled = True
        End If
        ' The tint is applied after the enable states are set, on every G1 change including index
        ' 0.
        Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub

    ''' <summary>
    ''' G2 uses the shared nvalue gate with 2_g02.png and msg2_g02; the value stored at the end is
    ''' rounded by CInt while the comparison uses the raw Decimal.
    ''' </summary>
    Private Sub NumericUpDown_G2_doubleclick(sender As Object, e As EventArgs) Handles NumericUpDown_G2.DoubleClick
        If NumericUpDown_G2.Value = nvalue Then
            Form7.Hide()
            Form9.Hide()
            Form10.Hide()
            Form7.Show()
            Form7.StartPosition = FormStartPosition.Manual
            Form7.Location = Location + New Size(305, 0)

            Dim F7 As String = CurDir & "\picture\2_g02.png"
            If System.IO.File.Exists(F7) Then
                Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
                Dim oldImg As Image = Form7.PictureBox1.Image
                Form7.PictureBox1.Image = System.Drawing.Image.FromFile(F7)
                If oldImg IsNot Nothing Then oldImg.Dispose()
                Using fs As New System.IO.FileStream(F7, IO.FileMode.Open, IO.FileAccess.Read), img = Image.FromStream(fs)
                    Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
                End Using
            Else
                Form7.PictureBox1.Height = 0
            End If

            Form7.TextBox1.Text = msg2_g02
            kfrm = 2
            Call Scl7()
            Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
        End If
        nvalue = CInt(NumericUpDown_G2.Value)
    End Sub
    ''' <summary>
    ''' G3 uses the same gate with 2_g03.png and msg2_g03.
    ''' </summary>
    Private Sub NumericUpDown_G3_doubleclick(sender As Object, e As EventArgs) Handles NumericUpDown_G3.DoubleClick
        If NumericUpDown_G3.Value = nvalue Then
            Form7.Hide()
            Form9.Hide()
            Form10.Hide()
            Form7.Show()
            Form7.StartPosition = FormStartPosition.Manual
            Form7.Location = Location + New Size(305, 0)

            Dim F7 As String = CurDir & "\picture\2_g03.png"
            If System.IO.File.Exists(F7) Then
                Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
                Dim oldImg As Image = Form7.PictureBox1.Image
                Form7.PictureBox1.Image = System.Drawing.Image.FromFile(F7)
                If oldImg IsNot Nothing Then oldImg.Dispose()
                Using fs As New System.IO.FileStream(F7, IO.FileMode.Open, IO.FileAccess.Read), img = Image.FromStream(fs)
                    Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
                End Using
            Else
                Form7.PictureBox1.Height = 0
            End If

            Form7.TextBox1.Text = msg2_g03
            kfrm = 2
            Call Scl7()
            Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
        End If
        nvalue = CInt(NumericUpDown_G3.Value)
    End Sub
    ''' <summary>
    ''' A change of selection in G4 only tints Run; it does not alter which other controls are
    ''' enabled.
    ''' </summary>
    Private Sub ListBox_G4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox_G4.SelectedIndexChanged

        Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub
    ''' <summary>
    ''' G5 behaves like G4: a change of selection only tints Run.
    ''' </summary>
    Private Sub ListBox_G5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox_G5.SelectedIndexChanged

        Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub
End Class
