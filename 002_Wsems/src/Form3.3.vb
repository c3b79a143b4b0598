' Shows a help popup (Form7) beside this form when the user double-clicks an input, and rewrites
' the main window's B list when NumericUpDown_B1 changes. Each popup path hides Form7, Form9 and
' Form10, reopens Form7 277 pixels to the right of this form, and loads a matching image from the
' picture folder under the current directory. It then sets the message text, sets kfrm to 3, calls
' Scl7 and finally sizes Form7 from its parts. State is shared through module-level values (kfrm,
' nvalue, the msg strings) and through controls on Form1, Form7 and Form8, and several edits tint
' the Run control's background.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The popup is built in a fixed order: reopen and place Form7, swap in the image and size
    ''' PictureBox1, set the text, set kfrm, call Scl7, then size the window. The height sum must
    ''' come last because it reads both child heights.
    ''' </summary>
    Private Sub TextBox_G3_doubleclick(sender As Object, e As EventArgs) Handles TextBox_G3.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        ' Location is assigned explicitly, so Form7 sits on this form's top edge, shifted right.
        ' For example, this form at (100, 50) puts Form7 at (377, 50).
        Form7.Location = Me.Location + New Point(277, 0)
        Dim pic As String
        ' CurDir is the process's current working directory, so the picture folder is found
        ' relative to wherever the program was started from.
        pic = CurDir & "\picture\3_g03.png"
        If System.IO.File.Exists(pic) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            ' The old image is disposed only after the new one is assigned, so PictureBox1 never
            ' points at a disposed image. If FromFile throws, the old image stays in place.
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(pic)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            ' A second, short-lived copy of the image is opened only to read its dimensions. The
            ' stream and that copy are released at End Using.
            Using fs As New System.IO.FileStream(pic, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                ' The height keeps the image's aspect ratio at the box's current width. For
                ' example, a width of 260 with an 800x600 image gives 260 * 600 / 800 = 195.
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            ' Without a picture file, the box collapses so that only the text area counts toward
            ' the window height.
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg3_g03
        kfrm = 3
        ' Scl7 runs after the text is set and before the height sum, so any size it gives TextBox1
        ' is counted below.
        Scl7()
        ' The window height is the text height plus the picture height plus 42. For example, 120 +
        ' 195 + 42 gives 357.
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub ListBox_G4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox_G4.SelectedIndexChanged
        ' Changing the G4 selection only tints Run; the popup appears on double-click instead. The
        ' tint is the same one the B1 value change applies.
        Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub TextBox_I1_doubleclick(sender As Object, e As EventArgs) Handles TextBox_I1.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(277, 0)
        Dim pic As String
        pic = CurDir
        If System.IO.File.Exists(pic) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(pic)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(pic, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg3_i01
        kfrm = 3
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' This handler follows the same steps as the G3 handler, pairing picture 3_i02.png with
    ''' msg3_i02.
    ''' </summary>
    Private Sub TextBox_I2_doubleclick(sender As Object, e As EventArgs) Handles TextBox_I2.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(277, 0)
        Dim pic As String
        pic = CurDir & "\picture\3_i02.png"
        If System.IO.File.Exists(pic) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(pic)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(pic, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg3_i02
        kfrm = 3
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' This is the same sequence, with 3_i03.png and msg3_i03.
    ''' </summary>
    Private Sub TextBox_I3_doubleclick(sender As Object, e As EventArgs) Handles TextBox_I3.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(277, 0)
        Dim pic As String
        pic = CurDir & "\picture\3_i03.png"
        If System.IO.File.Exists(pic) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(pic)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(pic, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg3_i03
        kfrm = 3
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' This is the same sequence, with 3_i04.png and msg3_i04.
    ''' </summary>
    Private Sub TextBox_I4_doubleclick(sender As Object, e As EventArgs) Handles TextBox_I4.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(277, 0)
        Dim pic As String
        pic = CurDir & "\picture\3_i04.png"
        If System.IO.File.Exists(pic) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(pic)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(pic, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg3_i04
        kfrm = 3
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' This is the same sequence, with 3_i06.png and msg3_i06.
    ''' </summary>
    Private Sub TextBox_I6_doubleclick(sender As Object, e As EventArgs) Handles TextBox_I6.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(277, 0)
        Dim pic As String
        pic = CurDir & "\picture\3_i06.png"
        If System.IO.File.Exists(pic) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(pic)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(pic, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg3_i06
        kfrm = 3
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' This is the same sequence, with 3_i07.png and msg3_i07.
    ''' </summary>
    Private Sub TextBox_I7_doubleclick(sender As Object, e As EventArgs) Handles TextBox_I7.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(277, 0)
        Dim pic As String
        pic = CurDir & "\picture\3_i07.png"
        If System.IO.File.Exists(pic) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(pic)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(pic, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg3_i07
        kfrm = 3
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' This is the same sequence, with 3_i08.png and msg3_i08.
    ''' </summary>
    Private Sub TextBox_I8_doubleclick(sender As Object, e As EventArgs) Handles TextBox_I8.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(277, 0)
        Dim pic As String
        pic = CurDir & "\picture\3_i08.png"
        If System.IO.File.Exists(pic) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(pic)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(pic, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg3_i08
        kfrm = 3
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' The selected row chooses both the picture and the text. Row 0 uses 3_g04.png with msg3_g04,
    ''' and row 1 uses 3_g04a.png with msg3_g04a.
    ''' </summary>
    Private Sub ListBox_G4_DoubleClick(sender As Object, e As EventArgs) Handles ListBox_G4.DoubleClick

        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(277, 0)
        Dim pic As String
        pic = ""
        ' For any other index, including no selection, TextBox1 keeps whatever text the previous
        ' popup left in it.
        If ListBox_G4.SelectedIndex = 0 Then
            pic = CurDir & "\picture\3_g04.png"
            Form7.TextBox1.Text = msg3_g04
        ElseIf ListBox_G4.SelectedIndex = 1 Then
            pic = CurDir & "\picture\3_g04a.png"
            Form7.TextBox1.Text = msg3_g04a
        End If
        kfrm = 3
        If System.IO.File.Exists(pic) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(pic)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(pic, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        ' Unlike the other handlers, the text is set before the image is loaded, but Scl7 still
        ' runs after both, so the height sum sees the final text.
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub
    Private Sub ListBox_B1_DoubleClick(sender As Object, e As EventArgs)

        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(277, 0)
        Dim pic As String
        pic = CurDir & "\picture\2_01.png"
        If System.IO.File.Exists(pic) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(pic)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(pic, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg1_b00
        kfrm = 3
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub
    ''' <summary>
    ''' Hides the help popups and brings Form8 forward. Form8's list is then set to the row selected
    ''' in Form1's list, and its "nothing" radio button is checked.
    ''' </summary>
    Private Sub Serial_Click(sender As Object, e As EventArgs) Handles Serial.Click
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Form8.Show()
        Form8.BringToFront()
        ' Assigning SelectedIndex raises Form8's selection-change handlers when the index differs,
        ' and -1 clears the selection. Form8.ListBox1 needs at least as many rows as
        ' Form1.ListBox1, or the assignment throws.
        Form8.ListBox1.SelectedIndex = Form1.ListBox1.SelectedIndex
        Form8.RadioButton_nothing.Checked = True
    End Sub
    Private Sub Button_exit_Click(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        End
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both on the button being checked and on the one being unchecked, so one
    ''' switch between xz and yz runs both handlers. Hiding an already hidden form changes nothing.
    ''' </summary>
    Private Sub RadioButton_xz_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_xz.CheckedChanged
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
    End Sub

    ''' <summary>
    ''' This behaves the same as the xz handler: either plane choice closes any open help popup.
    ''' </summary>
    Private Sub RadioButton_yz_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_yz.CheckedChanged
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
    End Sub

    Private Sub Panel7_Paint(sender As Object, e As PaintEventArgs) Handles Panel7.Paint

    End Sub

    Private Sub Panel8_Paint(sender As Object, e As PaintEventArgs) Handles Panel8.Paint

    End Sub

    ''' <summary>
    ''' Rewrites every entry of the main window's list. Each entry is laid out as a 4-character
    ''' number, one kept character at index 4, a 3-character flag at 5-7 and the rest from index 8
    ''' on. "c" entries are left as they are.
    ''' </summary>
    Private Sub NumericUpDown_B1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_B1.ValueChanged
        Dim msg As String, n As Integer, chstr As String, msgstr As String, newstr As String

        ' The value is clamped to the list's entry count, so a value of 7 with 5 entries becomes
        ' 5. Setting Value to a different number raises ValueChanged again, so the rewrite below
        ' runs once inside that nested call and again here with the same value.
        If NumericUpDown_B1.Value > Form1.HScrolledListBox_B.Items.Count Then
            NumericUpDown_B1.Value = Form1.HScrolledListBox_B.Items.Count
        End If

        ' Each entry is numbered by its position n + 1, including skipped entries, so numbering
        ' always follows list order.
        For n = 0 To Form1.HScrolledListBox_B.Items.Count - 1
            msgstr = CStr(Form1.HScrolledListBox_B.Items(n))
            ' "c" entries keep their old number and flag. If the chosen position holds a "c"
            ' entry, no entry ends up flagged.
            If msgstr.Substring(0, 1) = "c" Then Continue For
            ' For example, n = 2 gives "3". Positions above 9999 keep only their last four digits,
            ' so 12345 becomes "2345".
            Dim nostr As String = Strings.Right((n + 1).ToString("###0"), 4)
            msg = msgstr.Substring(4, 1)
            chstr = msgstr.Substring(5, 3).Trim
            ' Exactly the entry at position Value gets flag "1", and every other non-"c" entry
            ' gets "0". For example, Value 3 flags the entry at n = 2.
            If (n + 1) = NumericUpDown_B1.Value Then
                chstr = "1"
            Else
                chstr = "0"
            End If
            ' The entry is reassembled as the number padded to 4, the kept character, the flag
            ' padded to 3 and the original tail from index 8. For example, "   3" & msg & "  1" &
            ' tail. Each non-"c" entry must be at least 8 characters long for the Substring calls.
            newstr = nostr.PadLeft(4) & msg & chstr.PadLeft(3) & msgstr.Substring(8, Len(msgstr) - 8)
            ' Assigning through Items(n) replaces the entry in place, so the loop's index stays
            ' valid.
            Form1.HScrolledListBox_B.Items(n) = newstr
        Next
        ' Run is tinted after every rewrite, including the nested one caused by clamping.
        Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    ''' <summary>
    ''' Closing re-enables Form1's draw button and then runs the Return button's Click handlers, so
    ''' both ways of leaving this form share that code.
    ''' </summary>
    Private Sub Form3_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Form1.Button_draw.Enabled = True
        Button_Return.PerformClick()
    End Sub

    Private Sub NumericUpDown_B1_DoubleClick(sender As Object, e As EventArgs) Handles NumericUpDown_B1.DoubleClick
        ' The popup appears only when Value equals nvalue, the value stored at the previous
        ' double-click. So the first double-click after a value change shows nothing, and a repeat
        ' double-click at the same value shows the popup.
        If NumericUpDown_B1.Value = nvalue Then
            Form7.Hide()
            Form9.Hide()
            Form10.Hide()

            Form7.Show()
            Form7.StartPosition = FormStartPosition.Manual
            Form7.Location = Me.Location + New Point(277, 0)
            Dim pic As String
            pic = CurDir & "\picture\1_b01a.png"
            If System.IO.File.Exists(pic) Then
                Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
                Dim oldImg As Image = Form7.PictureBox1.Image
                Form7.PictureBox1.Image = Image.FromFile(pic)
                If oldImg IsNot Nothing Then oldImg.Dispose()
                Using fs As New System.IO.FileStream(pic, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                    Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
                End Using
            Else
                Form7.PictureBox1.Height = 0
            End If
            ' This path pairs picture 1_b01a.png with msg3_i00, and otherwise follows the same
            ' sizing steps as the other popups.
            Form7.TextBox1.Text = msg3_i00
            kfrm = 3
            Scl7()
            Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
        End If
        ' nvalue is updated on every double-click, whether or not the popup was shown.
        nvalue = CInt(NumericUpDown_B1.Value)
    End Sub

    Private Sub Form3_Click(sender As Object, e As EventArgs) Handles Me.Click

    End Sub

End Class
