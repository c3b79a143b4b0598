' Handles Form2's input and help events: double-clicking a list or field pops Form7 up beside this
' form with a picture and a text picked by the selected row, and Form9 and Form10 are hidden so
' they do not stay open alongside it. Editing most inputs tints the Run control light red
' (255,192,192). Changing NumericUpDown_B1 rewrites the rows of Form1's HScrolledListBox_B so that
' only the chosen row number carries the flag "1". Serial opens Form8 in step with Form1's list
' selection, and closing this form re-enables Form1's draw button and clicks Button_Return. The
' shared state touched here includes kfrm, nvalue and the msg2_ texts, and each help popup calls
' Scl7 before Form7 is sized.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the fixed G6 help entry; unlike the list handlers it needs no selection, and it fills
    ''' the text only after the picture has been sized.
    ''' </summary>
    Private Sub TextBox_G6_doubleclick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_G6.DoubleClick
        ' All three helpers are hidden first so Form9 and Form10 never stay open beside the popup;
        ' Form7 is then shown again even if it was already visible.
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual                          'Manual

        ' Form7 is already shown, so this assignment is what moves it: its top-left corner lands
        ' 305 pixels right of this form's, e.g. Form2 at (100,50) puts Form7 at (405,50).
        Form7.Location = Me.Location + New Point(305, 0)

        ' The path is built from the current working directory, not the executable's folder, so
        ' the picture is found only when the working directory holds the picture folder.
        Dim imgpicture = CurDir & "\picture\2_g06.png"
        If IO.File.Exists(imgpicture) = True Then                               'File exists?
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom                'Stretch the image to fit the pictureBox
            ' The previous image is held aside and disposed only after the new one is assigned, so
            ' the PictureBox is never left pointing at a disposed image.
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(imgpicture)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            ' A second, separate read of the file gives the image size without touching the
            ' displayed image; the Using block closes both the stream and this temporary image.
            Using fs As New IO.FileStream(imgpicture, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                ' Keeps the aspect ratio at the box's current width: width 300 and a 600x400 image
                ' give 300 * 400 / 600 = 200 pixels.
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)    'PictureBox1.Height
            End Using
        Else
            ' With no picture file the box collapses to zero height, so Form7 shows only the text.
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg2_g06
        ' kfrm is set to 2 before Scl7 is called, so Scl7 runs with that value.
        kfrm = 2
        Scl7()
        ' Form7 is sized after Scl7, so the sum uses TextBox1's height as Scl7 leaves it; a
        ' 120-pixel text box and a 200-pixel picture give 120 + 200 + 42 = 362.
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' Any selection change in G7 marks Run; double-clicking the same list shows help.
    ''' </summary>
    Private Sub ListBox_G7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox_G7.SelectedIndexChanged
        Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub
    ''' <summary>
    ''' Maps the selected L1 row (index 0 to 5) to a picture file and a msg2_e text, then places and
    ''' sizes Form7 the same way as the G6 handler.
    ''' </summary>
    Private Sub ListBox_L1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox_L1.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual                          'Manual
        Form7.Location = Me.Location + New Point(305, 0)
        ' Stays empty when no branch matches, e.g. SelectedIndex -1; the existence check then
        ' fails, the picture height becomes 0 and TextBox1 keeps whatever text it had before.
        Dim imgpicture As String = ""
        If ListBox_L1.SelectedIndex = 0 Then                                    'L1
            imgpicture = CurDir & "\picture\2_e00.png"
            Form7.TextBox1.Text = msg2_e00
        ElseIf ListBox_L1.SelectedIndex = 1 Then
            imgpicture = CurDir & "\picture\2_e01.png"
            Form7.TextBox1.Text = msg2_e01
        ElseIf ListBox_L1.SelectedIndex = 2 Then
            imgpicture = CurDir & "\picture\2_e02.png"
            Form7.TextBox1.Text = msg2_e02
        ElseIf ListBox_L1.SelectedIndex = 3 Then
            imgpicture = CurDir & "\picture\2_e03.png"
            Form7.TextBox1.Text = msg2_e03
        ElseIf ListBox_L1.SelectedIndex = 4 Then
            imgpicture = CurDir & "\picture\2_e04.png"
            Form7.TextBox1.Text = msg2_e04
        ElseIf ListBox_L1.SelectedIndex = 5 Then
            imgpicture = CurDir & "\picture\2_e05.png"
            Form7.TextBox1.Text = msg2_e05
        End If
        kfrm = 2
        If IO.File.Exists(imgpicture) = True Then                               'File exists?
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom                'Stretch the image to fit the pictureBox
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(imgpicture)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(imgpicture, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)    'PictureBox1.Height
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub
    ''' <summary>
    ''' Same popup flow for L3, whose three rows map to the e07a, e07b and e07c picture and text
    ''' pairs.
    ''' </summary>
    Private Sub ListBox_L3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox_L3.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual                          'Manual
        Form7.Location = Me.Location + New Point(305, 0)
        Dim imgpicture As String = ""
        If ListBox_L3.SelectedIndex = 0 Then                                    'L3
            imgpicture = CurDir & "\picture\2_e07a.png"
            Form7.TextBox1.Text = msg2_e07a
        ElseIf ListBox_L3.SelectedIndex = 1 Then
            imgpicture = CurDir & "\picture\2_e07b.png"
            Form7.TextBox1.Text = msg2_e07b
        ElseIf ListBox_L3.SelectedIndex = 2 Then
            imgpicture = CurDir & "\picture\2_e07c.png"
            Form7.TextBox1.Text = msg2_e07c
        End If
        kfrm = 2
        If IO.File.Exists(imgpicture) = True Then                               'File exists?
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom                'Stretch the image to fit the pictureBox
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(imgpicture)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(imgpicture, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)    'PictureBox1.Height
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' L4's three rows map to the e08a to e08c pairs; any other index leaves the path empty and
    ''' collapses the picture.
    ''' </summary>
    Private Sub ListBox_L4_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox_L4.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual                          'Manual
        Form7.Location = Me.Location + New Point(305, 0)
        Dim imgpicture As String = ""
        If ListBox_L4.SelectedIndex = 0 Then                                    'L4
            imgpicture = CurDir & "\picture\2_e08a.png"
            Form7.TextBox1.Text = msg2_e08a
        ElseIf ListBox_L4.SelectedIndex = 1 Then
            imgpicture = CurDir & "\picture\2_e08b.png"
            Form7.TextBox1.Text = msg2_e08b
        ElseIf ListBox_L4.SelectedIndex = 2 Then
            imgpicture = CurDir & "\picture\2_e08c.png"
            Form7.TextBox1.Text = msg2_e08c
        End If
        kfrm = 2
        If IO.File.Exists(imgpicture) = True Then                               'File exists?
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom                'Stretch the image to fit the pictureBox
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(imgpicture)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(imgpicture, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)    'PictureBox1.Height
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' G1 has two rows, mapped to the g00 and g01 entries.
    ''' </summary>
    Private Sub ListBox_G1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox_G1.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual                          'Manual
        Form7.Location = Me.Location + New Point(305, 0)
        Dim imgpicture As String = ""
        If ListBox_G1.SelectedIndex = 0 Then                                    'G1
            imgpicture = CurDir & "\picture\2_g00.png"
            Form7.TextBox1.Text = msg2_g00
        ElseIf ListBox_G1.SelectedIndex = 1 Then
            imgpicture = CurDir & "\picture\2_g01.png"
            Form7.TextBox1.Text = msg2_g01
        End If
        kfrm = 2
        If IO.File.Exists(imgpicture) = True Then                               'File exists?
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom                'Stretch the image to fit the pictureBox
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(imgpicture)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(imgpicture, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)    'PictureBox1.Height
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub
    ''' <summary>
    ''' G4 rows 0 and 1 map to the g04 and g04a entries.
    ''' </summary>
    Private Sub ListBox_G4_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox_G4.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual                          'Manual
        Form7.Location = Me.Location + New Point(305, 0)
        Dim imgpicture As String = ""
        If ListBox_G4.SelectedIndex = 0 Then                                    'G4
            imgpicture = CurDir & "\picture\2_g04.png"
            Form7.TextBox1.Text = msg2_g04
        ElseIf ListBox_G4.SelectedIndex = 1 Then
            imgpicture = CurDir & "\picture\2_g04a.png"
            Form7.TextBox1.Text = msg2_g04a
        End If
        kfrm = 2
        If IO.File.Exists(imgpicture) = True Then                               'File exists?
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom                'Stretch the image to fit the pictureBox
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(imgpicture)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(imgpicture, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)    'PictureBox1.Height
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub
    ''' <summary>
    ''' G5 rows 0 and 1 map to the g05 and g05a entries.
    ''' </summary>
    Private Sub ListBox_G5_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox_G5.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual                          'Manual
        Form7.Location = Me.Location + New Point(305, 0)
        Dim imgpicture As String = ""
        If ListBox_G5.SelectedIndex = 0 Then                                    'G5
            imgpicture = CurDir & "\picture\2_g05.png"
            Form7.TextBox1.Text = msg2_g05
        ElseIf ListBox_G5.SelectedIndex = 1 Then
            imgpicture = CurDir & "\picture\2_g05a.png"
            Form7.TextBox1.Text = msg2_g05a
        End If
        kfrm = 2
        If IO.File.Exists(imgpicture) = True Then                               'File exists?
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom                'Stretch the image to fit the pictureBox
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(imgpicture)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(imgpicture, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)    'PictureBox1.Height
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub
    Private Sub ListBox_G7_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox_G7.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual                          'Manual
        Form7.Location = Me.Location + New Point(305, 0)
        Dim imgpicture As String = ""
        If ListBox_G7.SelectedIndex = 0 Then                                    'G7
            imgpicture = CurDir & "\picture\2_g07.png"
            Form7.TextBox1.Text = msg2_g07
        ElseIf ListBox_G7.SelectedIndex = 1 Then                                'G8
            imgpicture = CurDir & "\picture\2_g08.png"
            Form7.TextBox1.Text = msg2_g08
        End If
        kfrm = 2
        If IO.File.Exists(imgpicture) = True Then                               'File exists?
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom                'Stretch the image to fit the pictureBox
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(imgpicture)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(imgpicture, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)    'PictureBox1.Height
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' Opens Form8 on top, moves its list to the index Form1's list has, and resets its radio
    ''' choice to RadioButton_nothing; the three help windows are hidden first so they do not
    ''' overlap it.
    ''' </summary>
    Private Sub Serial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Serial.Click
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Form8.Show()
        Form8.BringToFront()
        ' Copying the index keeps both lists on the same row position; an index of -1 clears
        ' Form8's selection.
        Form8.ListBox1.SelectedIndex = Form1.ListBox1.SelectedIndex
        Form8.RadioButton_nothing.Checked = True                                'nothing
    End Sub

    Private Sub TextBox_Ia_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Ia.TextChanged

        ' A lone "-" counts as no entry, so setting the field to that placeholder does not mark
        ' Run.
        If TextBox_Ia.Text <> "-" Then                                          'Ia
            Run.BackColor = Color.FromArgb(255, 192, 192)
        End If

    End Sub
    Private Sub TextBox_L5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_L5.TextChanged

        If TextBox_L5.Text <> "-" Then                                          'L5
            Run.BackColor = Color.FromArgb(255, 192, 192)
        End If

    End Sub

    ''' <summary>
    ''' Ends the whole application, not just this form, right after the helper windows are hidden.
    ''' </summary>
    Private Sub Button_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        End
    End Sub
    Private Sub NumericUpDown_SC1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_SC1.ValueChanged
        Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub
    ''' <summary>
    ''' CheckedChanged fires both when this button gets checked and when it loses its check; in
    ''' either case all three helper windows are hidden.
    ''' </summary>
    Private Sub RadioButton_xz_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton_xz.CheckedChanged
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
    End Sub

    Private Sub RadioButton_yz_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton_yz.CheckedChanged
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
    End Sub
    ''' <summary>
    ''' Unlike Ia and L5, any text in L2, "-" included, marks Run.
    ''' </summary>
    Private Sub TextBox_L2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_L2.TextChanged
        Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    ''' <summary>
    ''' Empty: the panel gets only its default painting.
    ''' </summary>
    Private Sub Panel6_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel6.Paint

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub


    Private Sub NumericUpDown_B1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_B1.ValueChanged
        ' Caps the value at the row count. Setting Value here raises ValueChanged again; that
        ' nested call finds the value in range and does the rewrite, then this call repeats it
        ' with the same result.
        If NumericUpDown_B1.Value > Form1.HScrolledListBox_B.Items.Count Then
            NumericUpDown_B1.Value = Form1.HScrolledListBox_B.Items.Count       'max
        End If

        Dim ls1 As String
        Dim ls2 As String
        Dim ss1 As String
        Dim ss2 As String
        ' Walks every row of Form1's list; rows starting with "c" stay untouched, and all others
        ' are rebuilt from fixed columns: 0-3 row number, 4 one character, 5-7 the flag, 8 onward
        ' the rest.
        For i As Integer = 0 To Form1.HScrolledListBox_B.Items.Count - 1
            ls1 = Form1.HScrolledListBox_B.Items(i)
            If ls1.Substring(0, 1) = "c" Then Continue For
            Dim sxh As String
            ' The number comes from the row's 1-based position, not its old text, so each rebuilt
            ' row is renumbered by where it sits; Right keeps at most the last four digits, so row
            ' 12345 becomes 2345.
            sxh = Strings.Right((i + 1).ToString("###0"), 4)
            ' "c" rows are skipped above; every other row is at least 8 characters long.
            ss1 = ls1.Substring(4, 1)
            ss2 = ls1.Substring(5, 3).Trim()
            ' The row whose number equals the control's value gets flag 1, and any other row that
            ' had 1 drops to 0, so at most one row carries 1; a value of 0 marks none.
            If (i + 1) = NumericUpDown_B1.Value Then
                ss2 = "1"                                                       'number=NumericUpDown_B1.Value 
            Else
                ' Flags 2 and 3 survive unless the row is the chosen one; any other flag, blank
                ' included, becomes 0.
                If ss2 = "2" Or ss2 = "3" Then
                Else                                                            'normal layer
                    ss2 = "0"
                End If
            End If
            ' Example with value 4: row "  12x  1abc" becomes "  12x  0abc", with the number
            ' padded to 4, column 4 kept, the flag right-aligned in 3 and the rest copied.
            ls2 = sxh.PadLeft(4) & ss1 & ss2.PadLeft(3) & ls1.Substring(8, Len(ls1) - 8)
            Form1.HScrolledListBox_B.Items(i) = ls2
        Next
        ' Run is marked only after all rows have been rewritten.
        Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    ''' <summary>
    ''' Runs as the form closes: Form1's draw button is enabled again and Button_Return's Click is
    ''' raised through PerformClick.
    ''' </summary>
    Private Sub Form2_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Form1.Button_draw.Enabled = True
        Button_Return.PerformClick()
    End Sub

    ''' <summary>
    ''' Help appears only when the value equals the one stored at the previous double-click: with
    ''' nvalue 3 and value 3 it shows; after a change to 5, the first double-click only stores 5 and
    ''' a second one shows help.
    ''' </summary>
    Private Sub NumericUpDown_B1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_B1.DoubleClick
        If NumericUpDown_B1.Value = nvalue Then
            Form7.Hide()
            Form9.Hide()
            Form10.Hide()
            Form7.Show()
            Form7.StartPosition = FormStartPosition.Manual                      'Manual
            Form7.Location = Me.Location + New Point(305, 0)
            ' This popup pairs the 1_b00a picture with the msg2_i02 text, and otherwise follows
            ' the same show, load and size steps as the list handlers.
            Dim imgpicture As String = CurDir & "\picture\1_b00a.png"
            If IO.File.Exists(imgpicture) = True Then                           'File exists?
                Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom            'Stretch the image to fit the pictureBox
                Dim oldImg As Image = Form7.PictureBox1.Image
                Form7.PictureBox1.Image = Image.FromFile(imgpicture)
                If oldImg IsNot Nothing Then oldImg.Dispose()
                Using fs As New IO.FileStream(imgpicture, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                    Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)    'PictureBox1.Height
                End Using
            Else
                Form7.PictureBox1.Height = 0
            End If
            Form7.TextBox1.Text = msg2_i02
            kfrm = 2
            Scl7()
            Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
        End If
        ' nvalue is stored on every double-click, whether or not help was shown.
        nvalue = CInt(NumericUpDown_B1.Value)
    End Sub

    ''' <summary>
    ''' Clicking the form's own surface does nothing.
    ''' </summary>
    Private Sub Form2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click

    End Sub

End Class
