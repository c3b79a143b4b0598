' Runs the viewing panel of the main form: three picture slots A, B and C, a drive, directory and
' file picker, a tool that sums grid values inside a rectangle, a pop-out copy of the current
' picture and an English message set. The active slot is the one whose label has the pink back
' colour (255,192,192). Most handlers test Label1a, Label1b and Label1c in that order and act on
' the first match. The shared field fcs picks which file-name box receives the next file picked in
' FileListBox1: 1 to 3 for TextBox1a to TextBox1c, and 11 to 13 for TextBox6a to TextBox6c. A
' lemon-chiffon background marks that box. TextBox4 holds the page number of the active slot and
' is mirrored into TextBox4a to TextBox4c and TextBox7a to TextBox7c.
Imports System.Math
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Makes slot A the target of file picks, but only when slot A is already the active slot and
    ''' PictureBoxA holds an image. When slot A is not active, the only effect is removing
    ''' TextBox1a's highlight.
    ''' </summary>
    Private Sub RadioButton1a_CheckedChanged(sender As Object, e As EventArgs)
        CheckBox1.Checked = False
        If Label1a.BackColor = Color.FromArgb(255, 192, 192) Then
            If PictureBoxA.Image IsNot Nothing Then
                ' fcs = 1 sends the next FileListBox1 pick into TextBox1a. The other five name
                ' boxes are set to white so that only one box shows the lemon-chiffon target
                ' colour.
                fcs = 1
                TextBox1a.BackColor = Color.FromName("lemonChiffon")
                TextBox1b.BackColor = Color.FromName("white")
                TextBox1c.BackColor = Color.FromName("white")
                TextBox6a.BackColor = Color.FromName("white")
                TextBox6b.BackColor = Color.FromName("white")
                TextBox6c.BackColor = Color.FromName("white")
                PictureBoxA.BringToFront()
                ' Button3 is raised after the picture so that the picture box does not cover it.
                Button3.BringToFront()
                ' While CheckBox5a is checked the page box keeps its value. Otherwise it shows
                ' slot A's stored page, and that assignment raises TextBox4_TextChanged, which
                ' writes the value back and may update TextBox7a.
                If Not CheckBox5a.Checked Then
                    TextBox4.Text = TextBox4a.Text
                End If
            End If
        Else
            TextBox1a.BackColor = Color.FromName("white")
        End If
    End Sub

    ''' <summary>
    ''' Slot B version of the slot A handler above, using fcs = 2, PictureBoxB, CheckBox5b and
    ''' TextBox4b.
    ''' </summary>
    Private Sub RadioButton1b_CheckedChanged(sender As Object, e As EventArgs)
        CheckBox1.Checked = False
        If Label1b.BackColor = Color.FromArgb(255, 192, 192) Then
            If PictureBoxB.Image IsNot Nothing Then
                fcs = 2
                TextBox1a.BackColor = Color.FromName("white")
                TextBox1b.BackColor = Color.FromName("lemonChiffon")
                TextBox1c.BackColor = Color.FromName("white")
                TextBox6a.BackColor = Color.FromName("white")
                TextBox6b.BackColor = Color.FromName("white")
                TextBox6c.BackColor = Color.FromName("white")
                PictureBoxB.BringToFront()
                Button3.BringToFront()
                If Not CheckBox5b.Checked Then
                    TextBox4.Text = TextBox4b.Text
                End If
            End If
        Else
            TextBox1b.BackColor = Color.FromName("white")
        End If
    End Sub

    ''' <summary>
    ''' Slot C version of the slot A handler above, using fcs = 3, PictureBoxC, CheckBox5c and
    ''' TextBox4c.
    ''' </summary>
    Private Sub RadioButton1c_CheckedChanged(sender As Object, e As EventArgs)
        CheckBox1.Checked = False
        If Label1c.BackColor = Color.FromArgb(255, 192, 192) Then
            If PictureBoxC.Image IsNot Nothing Then
                fcs = 3
                TextBox1a.BackColor = Color.FromName("white")
                TextBox1b.BackColor = Color.FromName("white")
                TextBox1c.BackColor = Color.FromName("lemonChiffon")
                TextBox6a.BackColor = Color.FromName("white")
                TextBox6b.BackColor = Color.FromName("white")
                TextBox6c.BackColor = Color.FromName("white")
                PictureBoxC.BringToFront()
                Button3.BringToFront()
                If Not CheckBox5c.Checked Then
                    TextBox4.Text = TextBox4c.Text
                End If
            End If
        Else
            TextBox1c.BackColor = Color.FromName("white")
        End If

    End Sub

    ''' <summary>
    ''' A double click resets this counter to 1.
    ''' </summary>
    Private Sub NumericUpDown9_DoubleClick(sender As Object, e As EventArgs) Handles NumericUpDown9.DoubleClick
        NumericUpDown9.Value = 1
    End Sub

    ''' <summary>
    ''' A double click resets the page to 1. The TextChanged handler then copies that value into the
    ''' active slot.
    ''' </summary>
    Private Sub TextBox4_DoubleClick(sender As Object, e As EventArgs) Handles TextBox4.DoubleClick
        TextBox4.Text = "1"
    End Sub

    ''' <summary>
    ''' Spreads the page number typed in TextBox4 to the active slot's page store and, depending on
    ''' that slot's tri-state check box, to its TextBox7 box.
    ''' </summary>
    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged

        ' Text that is not numeric, such as an empty box while typing, is ignored, so the stored
        ' pages keep their last values.
        If Not IsNumeric(TextBox4.Text) Then Exit Sub
        ' CInt rounds, so "0.4" becomes 0 and is replaced by "1". Writing "1" raises this handler
        ' again before the outer run continues. The nested run does the copying, and the outer run
        ' then repeats it with the same "1".
        If CInt(TextBox4.Text) < 1 Then TextBox4.Text = "1"
        ' nz stays 0 when the active slot's file-name box is empty. In that case the TextBox7 box
        ' below receives 0 or 1.
        Dim nz As Integer
        ' The page is stored for a slot only when that slot is active and already has a file name.
        ' And evaluates both operands here.
        If Label1a.BackColor = Color.FromArgb(255, 192, 192) And TextBox1a.Text <> "" Then
            TextBox4a.Text = TextBox4.Text
            nz = TextBox4.Text
        ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) And TextBox1b.Text <> "" Then
            TextBox4b.Text = TextBox4.Text
            nz = TextBox4.Text
        ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) And TextBox1c.Text <> "" Then
            TextBox4c.Text = TextBox4.Text
            nz = TextBox4.Text
        End If

        ' Worked example: TextBox4 is "3", slot A is active and has a file. If CheckBox5a is
        ' Indeterminate, TextBox7a becomes "4". If it is Checked, TextBox7a becomes "3". If it is
        ' Unchecked, TextBox7a is left unchanged.
        If Label1a.BackColor = Color.FromArgb(255, 192, 192) Then
            If CheckBox5a.CheckState = CheckState.Checked Then
                TextBox7a.Text = nz
            ElseIf CheckBox5a.CheckState = CheckState.Indeterminate Then
                TextBox7a.Text = nz + 1
            End If

        ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) Then
            If CheckBox5b.CheckState = CheckState.Checked Then
                TextBox7b.Text = nz
            ElseIf CheckBox5b.CheckState = CheckState.Indeterminate Then
                TextBox7b.Text = nz + 1
            End If
        ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) Then
            If CheckBox5c.CheckState = CheckState.Checked Then
                TextBox7c.Text = nz
            ElseIf CheckBox5c.CheckState = CheckState.Indeterminate Then
                TextBox7c.Text = nz + 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Outlines a rectangle on the active picture and sums the grid values inside it that lie
    ''' between fmin and fmax, showing the total in TextBox2.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        ' All four boxes must be numeric. Otherwise nothing is drawn or summed.
        If Not (IsNumeric(TextBoxP1.Text) And IsNumeric(TextBoxP2.Text) And IsNumeric(TextBoxP3.Text) And IsNumeric(TextBoxP4.Text)) Then Exit Sub
        ' P1 and P2 give the top-left corner in picture-box pixels. P3 and P4 are a width and a
        ' height added to it. For example, 20, 30, 100, 50 gives the corners (20,30) and (120,80).
        Dim x1 As Integer = TextBoxP1.Text
        Dim y1 As Integer = TextBoxP2.Text
        Dim x2 As Integer = CInt(TextBoxP3.Text) + x1
        Dim y2 As Integer = CInt(TextBoxP4.Text) + y1

        If Label1a.BackColor = Color.FromArgb(255, 192, 192) Then
            If PictureBoxA.Image IsNot Nothing Then
                ' Both corners are converted to screen coordinates because DrawReversibleFrame
                ' draws on the screen, not on the control. The frame is drawn by inverting
                ' colours, so drawing the same rectangle a second time erases it.
                Dim point1 = PictureBoxA.PointToScreen(New Point(x1, y1))
                Dim point2 = PictureBoxA.PointToScreen(New Point(x2, y2))
                ControlPaint.DrawReversibleFrame(New Rectangle(point1, point2 - point1), PictureBoxA.BackColor, FrameStyle.Thick)
            End If

        ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) Then
            If PictureBoxB.Image IsNot Nothing Then
                Dim point1 = PictureBoxB.PointToScreen(New Point(x1, y1))
                Dim point2 = PictureBoxB.PointToScreen(New Point(x2, y2))
                ControlPaint.DrawReversibleFrame(New Rectangle(point1, point2 - point1), PictureBoxB.BackColor, FrameStyle.Thick)
            End If
        ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) Then
            If PictureBoxC.Image IsNot Nothing Then
                Dim point1 = PictureBoxC.PointToScreen(New Point(x1, y1))
                Dim point2 = PictureBoxC.PointToScreen(New Point(x2, y2))
                ControlPaint.DrawReversibleFrame(New Rectangle(point1, point2 - point1), PictureBoxC.BackColor, FrameStyle.Thick)
            End If
        End If

        ' Inclusive grid index range to be summed, i along x and j along y.
        Dim i1, i2, j1, j2 As Integer

        ' A zero width or zero height selects the whole nx by ny grid instead of a rectangle.
        If x1 = x2 Or y1 = y2 Then
            i1 = 0
            j1 = 0
            i2 = nx - 1
            j2 = ny - 1
        Else
            ' Pixel-to-cell mapping: subtract the offset sfx and divide by the cell width deltax.
            ' Then clamp to the range 0 to nx-1. Assigning the result to an Integer rounds to the
            ' nearest whole number. Example: x1 = 50, sfx = 10, deltax = 4 gives 10. x2 = 150
            ' gives 35, unless nx-1 is smaller.
            i1 = Max((x1 - sfx) / deltax, 0)
            j1 = Max((y1 - sfy) / deltay, 0)
            i2 = Min((x2 - sfx) / deltax, nx - 1)
            j2 = Min((y2 - sfy) / deltay, ny - 1)
        End If

        ' fpower is a shared field and is reset before each sum. A cell counts only if its value
        ' lies within [fmin, fmax]. If i1 exceeds i2 or j1 exceeds j2, the loops do not run and
        ' the total stays 0.
        fpower = 0
        For j = j1 To j2
            For i = i1 To i2
                If fd(i, j) <= fmax And fd(i, j) >= fmin Then
                    fpower += fd(i, j)
                End If
            Next
        Next

        ' Scientific format with three decimals. For example, 12345.6 shows as "1.235e+4".
        TextBox2.Text = Format(fpower, "0.000e+0")

    End Sub

    Private Sub TextBox2_a_DoubleClick(sender As Object, e As EventArgs) Handles TextBox2_a.DoubleClick
        TextBox2_a.Text = "0"
    End Sub

    ''' <summary>
    ''' Whatever is typed here, TextBox0_a is refreshed from fmax0 unless CheckBox4a is checked. For
    ''' example, fmax0 = 1234 shows as "1.234e+03".
    ''' </summary>
    Private Sub TextBox2_a_TextChanged(sender As Object, e As EventArgs) Handles TextBox2_a.TextChanged
        If CheckBox4a.Checked = False Then
            TextBox0_a.Text = Format(fmax0, "0.000e+00")
        End If
    End Sub

    Private Sub TextBox2_b_DoubleClick(sender As Object, e As EventArgs) Handles TextBox2_b.DoubleClick
        TextBox2_b.Text = "0"
    End Sub

    ''' <summary>
    ''' Same rule for the lower side: TextBox0_b is refreshed from fmin0 unless CheckBox4b is
    ''' checked.
    ''' </summary>
    Private Sub TextBox2_b_TextChanged(sender As Object, e As EventArgs) Handles TextBox2_b.TextChanged
        If CheckBox4b.Checked = False Then
            TextBox0_b.Text = Format(fmin0, "0.000e+00")
        End If
    End Sub

    ''' <summary>
    ''' Editing a filter selects its radio button, whose CheckedChanged handler applies the pattern
    ''' to the file list. Button2 turns the same pink used to mark the active slot.
    ''' </summary>
    Private Sub TextBox_c_TextChanged(sender As Object, e As EventArgs) Handles TextBox_c.TextChanged
        RadioButton_c.Checked = True
        Button2.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Panel3.Paint

    End Sub

    ''' <summary>
    ''' Same as the other filter boxes, for filter d.
    ''' </summary>
    Private Sub TextBox_d_TextChanged(sender As Object, e As EventArgs) Handles TextBox_d.TextChanged
        RadioButton_d.Checked = True
        Button2.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    ''' <summary>
    ''' Opens a separate Form2 window that shows the active slot's picture at the scroll position
    ''' Panel_P currently has.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' A new Form2 is made on each click, so several can be open at once.
        Dim form = New Form2

        ' Any image the new Form2 already carries is disposed before the slot's image is assigned.
        If form.PictureBox1.Image IsNot Nothing Then
            form.PictureBox1.Image.Dispose()
            form.PictureBox1.Image = Nothing
        End If

        ' If the active slot has no image, the form is still shown, with its default size and an
        ' empty picture.
        If Label1a.BackColor = Color.FromArgb(255, 192, 192) Then
            If PictureBoxA.Image IsNot Nothing Then
                ' The window is 10 pixels smaller than the source picture. The inner picture box
                ' is enlarged by Panel_P's scroll offsets and then shifted by their negatives, so
                ' the view starts where the panel is scrolled. Example: form width 790 and
                ' horizontal scroll 200 give a width of 990 and a Left of -200.
                form.Width = PictureBoxA.Width - 10
                form.Height = PictureBoxA.Height - 10
                form.PictureBox1.Width = form.Width + Panel_P.HorizontalScroll.Value
                form.PictureBox1.Height = form.Height + Panel_P.VerticalScroll.Value
                form.PictureBox1.Image = PictureBoxA.Image
                ' The caption joins the slot letter and the page, for example "Picture A-3".
                form.Text = "Picture A-" & TextBox4.Text
            End If
        ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) Then
            If PictureBoxB.Image IsNot Nothing Then
                form.Width = PictureBoxB.Width - 10
                form.Height = PictureBoxB.Height - 10
                form.PictureBox1.Width = form.Width + Panel_P.HorizontalScroll.Value
                form.PictureBox1.Height = form.Height + Panel_P.VerticalScroll.Value
                form.PictureBox1.Image = PictureBoxB.Image
                form.Text = "Picture B-" & TextBox4.Text
            End If
        ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) Then
            If PictureBoxC.Image IsNot Nothing Then
                form.Width = PictureBoxC.Width - 10
                form.Height = PictureBoxC.Height - 10
                form.PictureBox1.Width = form.Width + Panel_P.HorizontalScroll.Value
                form.PictureBox1.Height = form.Height + Panel_P.VerticalScroll.Value
                form.PictureBox1.Image = PictureBoxC.Image
                form.Text = "Picture C-" & TextBox4.Text
            End If
        End If
        ' These offsets are applied even when no slot image was assigned.
        form.PictureBox1.Left = -Panel_P.HorizontalScroll.Value
        form.PictureBox1.Top = -Panel_P.VerticalScroll.Value
        form.Show()
    End Sub

    Private Sub DriveListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DriveListBox1.SelectedIndexChanged

        ' An invalid or unready drive makes the assignment below fail, and control jumps to L0.
        On Error GoTo L0
        Err.Clear()

        DirListBox1.Path = DriveListBox1.Drive  '　カレントドライブの更新
        ChDrive(DriveListBox1.Drive)    '　このルーチンを介せばCD D:は有効
' L0 is also reached on success by falling through, so the drive box is always set back to the
' directory list's path.
L0:     DriveListBox1.Drive = DirListBox1.Path  '　不正ドライブ選択の禁止

    End Sub

    ''' <summary>
    ''' Keeps the file list showing the directory that is currently selected.
    ''' </summary>
    Private Sub DirListBox1_Change(sender As Object, e As EventArgs) Handles DirListBox1.Change
        FileListBox1.Path = DirListBox1.Path
    End Sub

    ''' <summary>
    ''' A right click toggles the directory list between its compact height of 131 and its tall
    ''' height of 561.
    ''' </summary>
    Private Sub DirListBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles DirListBox1.MouseDown
        Select Case e.Button
            Case MouseButtons.Right
                If DirListBox1.Height = 131 Then
                    DirListBox1.Height = 561
                Else
                    DirListBox1.Height = 131
                End If
        End Select
    End Sub

    Private Sub FileListBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles FileListBox1.MouseDown
        ' Any click on the file list first collapses the directory list. A right click then
        ' toggles the file list between heights 124 and 448.
        DirListBox1.Height = 131
        Select Case e.Button
            Case MouseButtons.Right
                If FileListBox1.Height = 124 Then
                    FileListBox1.Height = 448
                Else
                    FileListBox1.Height = 124
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Also makes the chosen directory the process's current directory and reapplies the pattern of
    ''' the checked filter. If none of the four filters is checked, the pattern is left unchanged.
    ''' </summary>
    Private Sub DirListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DirListBox1.SelectedIndexChanged
        FileListBox1.Path = DirListBox1.Path
        ChDir(DirListBox1.Path)
        If RadioButton_a.Checked = True Then
            FileListBox1.Pattern = TextBox_a.Text
        ElseIf RadioButton_b.Checked = True Then
            FileListBox1.Pattern = TextBox_b.Text
        ElseIf RadioButton_c.Checked = True Then
            FileListBox1.Pattern = TextBox_c.Text
        ElseIf RadioButton_d.Checked = True Then
            FileListBox1.Pattern = TextBox_d.Text
        End If
    End Sub

    Private Sub FileListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles FileListBox1.SelectedIndexChanged

        Dim n = Len(FileListBox1.Path)

        Dim filename1 As String
        ' A root path such as "C:\" already ends in a separator, so "C:\" with "a.dat" gives
        ' "C:\a.dat", while "C:\data" gives "C:\data\a.dat".
        If Mid(FileListBox1.Path, n, 1) = IO.Path.DirectorySeparatorChar Then
            filename1 = FileListBox1.Path & FileListBox1.FileName
        Else
            filename1 = FileListBox1.Path & "\" & FileListBox1.FileName
        End If

        ' Routes the full path to the box chosen by fcs and highlights that box alone. Any other
        ' fcs value leaves all six boxes unchanged.
        If fcs = 1 Then
            TextBox1a.Text = filename1
            TextBox1a.BackColor = Color.FromName("lemonChiffon")
            TextBox1b.BackColor = Color.FromName("white")
            TextBox1c.BackColor = Color.FromName("white")
            TextBox6a.BackColor = Color.FromName("white")
            TextBox6b.BackColor = Color.FromName("white")
            TextBox6c.BackColor = Color.FromName("white")
        ElseIf fcs = 2 Then
            TextBox1b.Text = filename1
            TextBox1a.BackColor = Color.FromName("white")
            TextBox1b.BackColor = Color.FromName("lemonChiffon")
            TextBox1c.BackColor = Color.FromName("white")
            TextBox6a.BackColor = Color.FromName("white")
            TextBox6b.BackColor = Color.FromName("white")
            TextBox6c.BackColor = Color.FromName("white")
        ElseIf fcs = 3 Then
            TextBox1c.Text = filename1
            TextBox1a.BackColor = Color.FromName("white")
            TextBox1b.BackColor = Color.FromName("white")
            TextBox1c.BackColor = Color.FromName("lemonChiffon")
            TextBox6a.BackColor = Color.FromName("white")
            TextBox6b.BackColor = Color.FromName("white")
            TextBox6c.BackColor = Color.FromName("white")
        ElseIf fcs = 11 Then
            TextBox6a.Text = filename1
            TextBox1a.BackColor = Color.FromName("white")
            TextBox1b.BackColor = Color.FromName("white")
            TextBox1c.BackColor = Color.FromName("white")
            TextBox6a.BackColor = Color.FromName("lemonChiffon")
            TextBox6b.BackColor = Color.FromName("white")
            TextBox6c.BackColor = Color.FromName("white")
        ElseIf fcs = 12 Then
            TextBox6b.Text = filename1
            TextBox1a.BackColor = Color.FromName("white")
            TextBox1b.BackColor = Color.FromName("white")
            TextBox1c.BackColor = Color.FromName("white")
            TextBox6a.BackColor = Color.FromName("white")
            TextBox6b.BackColor = Color.FromName("lemonChiffon")
            TextBox6c.BackColor = Color.FromName("white")
        ElseIf fcs = 13 Then
            TextBox6c.Text = filename1
            TextBox1a.BackColor = Color.FromName("white")
            TextBox1b.BackColor = Color.FromName("white")
            TextBox1c.BackColor = Color.FromName("white")
            TextBox6a.BackColor = Color.FromName("white")
            TextBox6b.BackColor = Color.FromName("white")
            TextBox6c.BackColor = Color.FromName("lemonChiffon")
        End If

        ' The directory list is collapsed again after a file is picked.
        DirListBox1.Height = 131

    End Sub

    ''' <summary>
    ''' Same as the other filter boxes, for filter a.
    ''' </summary>
    Private Sub TextBox_a_TextChanged(sender As Object, e As EventArgs) Handles TextBox_a.TextChanged
        RadioButton_a.Checked = True
        Button2.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    ''' <summary>
    ''' Same as the other filter boxes, for filter b.
    ''' </summary>
    Private Sub TextBox_b_TextChanged(sender As Object, e As EventArgs) Handles TextBox_b.TextChanged
        RadioButton_b.Checked = True
        Button2.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    ''' <summary>
    ''' Clicking the label is what makes slot A the active slot: the pink label colour is the marker
    ''' the other handlers test. Setting TextBox4 raises its TextChanged handler, which stores the
    ''' page back only if TextBox1a has a file name.
    ''' </summary>
    Private Sub Label1a_Click(sender As Object, e As EventArgs) Handles Label1a.Click
        fcs = 1
        TextBox4.Text = TextBox4a.Text
        PictureBoxA.BringToFront()
        Button3.BringToFront()
        Label1a.BackColor = Color.FromArgb(255, 192, 192)
        Label1b.BackColor = Color.FromName("White")
        Label1c.BackColor = Color.FromName("White")
        TextBox6a.BackColor = Color.FromName("White")
        TextBox6b.BackColor = Color.FromName("White")
        TextBox6c.BackColor = Color.FromName("White")
        TextBox1a.BackColor = Color.FromName("lemonChiffon")
        TextBox1b.BackColor = Color.FromName("White")
        TextBox1c.BackColor = Color.FromName("White")
        ' Reapplies the checked filter. Refresh then redraws the file list with the pattern.
        If RadioButton_a.Checked = True Then
            FileListBox1.Pattern = TextBox_a.Text
        ElseIf RadioButton_b.Checked = True Then
            FileListBox1.Pattern = TextBox_b.Text
        ElseIf RadioButton_c.Checked = True Then
            FileListBox1.Pattern = TextBox_c.Text
        ElseIf RadioButton_d.Checked = True Then
            FileListBox1.Pattern = TextBox_d.Text
        End If
        FileListBox1.Refresh()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking, so only the newly checked filter
    ''' applies its pattern.
    ''' </summary>
    Private Sub RadioButton_a_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_a.CheckedChanged
        If RadioButton_a.Checked Then
            FileListBox1.Pattern = TextBox_a.Text
            FileListBox1.Refresh()
        End If
    End Sub

    Private Sub PictureBoxA_Click(sender As Object, e As EventArgs) Handles PictureBoxA.Click

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    Private Sub RadioButton_b_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_b.CheckedChanged
        If RadioButton_b.Checked Then
            FileListBox1.Pattern = TextBox_b.Text
            FileListBox1.Refresh()
        End If
    End Sub

    Private Sub RadioButton_c_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_c.CheckedChanged
        If RadioButton_c.Checked Then
            FileListBox1.Pattern = TextBox_c.Text
            FileListBox1.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Button3's text doubles as the layout state. From "u" it shows only Panel_P at the left and
    ''' moves the form 400 pixels right of lft0, with a 20-pixel margin. Otherwise it moves the
    ''' panel 400 pixels right and widens the form to match. The height is at least 820, so a
    ''' 700-pixel panel gives 820 and a 900-pixel panel gives 920.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If Button3.Text = "u" Then
            Panel_P.BringToFront()
            Button3.Text = "t"
            Panel_P.Left = 0
            Me.Location = New Point(lft0 + 400, top0)
            Me.Width = Panel_P.Width + 20
            Me.Height = Panel_P.Height + 20
        Else
            Button3.Text = "u"
            Panel_P.Left = 400
            Me.Location = New Point(lft0 - 815, top0)  '150--> -777から-815へ変更
            Me.Width = Panel_P.Width + 420
            Me.Height = Max(Panel_P.Height + 20, 820)
        End If

    End Sub

    ''' <summary>
    ''' Keeps the J and E radio buttons opposite each other. The handler runs on both transitions.
    ''' </summary>
    Private Sub RadioButton_J_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_J.CheckedChanged

        If RadioButton_J.Checked Then
            RadioButton_E.Checked = False
            Exit Sub
        Else
            ' Only this branch, reached when J becomes unchecked, goes on to set the shared font
            ' name and the English message strings below, which are read outside this handler.
            RadioButton_E.Checked = True
        End If

        '　メニュー表示言語の設定
        'フォント
        fnt0 = "Times New roman"

        '注意事項のメッセージ
        msg_c1 = "The registered USB dongle (security key) is not conected. Avaiable file patterns are restricted."
        msg_c2 = "This file has a format error."
        msg_c3 = "This file does not exist."
        msg_c4 = "Can't find the next data."
        msg_c5 = "Data numbers are mismached."
        msg_c6 = "File size is over 655710878 characters. Exits reading."
        msg_c7 = "File size is over 655710878 characters. Reading the file is limited upto 2000 lines."

        'GroupBox1
        msg_1 = "Draws the specified file."
        msg_2 = "Returns to the previous drawing page."
        msg_3 = "Proceeds to the next drawing page."
        msg_4 = "Interrupts drawing."
        msg_5 = "Exits the software."
        msg_6 = "Reads pth-file and reproduces the past setup conditions."
        msg_7 = "Creates a duplicate image of the drawing result."
        msg_8 = "Copies the drawing result to the clipboard."
        msg_9 = "Prints the drawing result."
        msg_10 = "Number of the drawing page displayed."
        msg_11 = "Number of drawing page steps."
        msg_11a = "Height of Bird's eye view."
        msg_11b = "Tilt angle of Bird's eye view."
        msg_12 = "Auxiliary description is written in English."
        msg_13 = "Auxiliary description is written in Japanese."

        'GroupBox2
        msg_14 = "Integrates values in a specified range of the image."
        msg_15 = "Results of integral processing of values in a specified range of the image."

        'GroupBox3,4
        msg_16 = "Image resolution."
        msg_17 = "Displayed area of contours (maximum side % value)."
        msg_18 = "Displayed area of contours (minimum side % value)."
        msg_19 = "Maximum of contour data."
        msg_20 = "Minimum of contour data."
        msg_21 = "Fixes the maximum side of the contour value."
        msg_22 = "Fixes the minimum side of the contour value."
        msg_23 = "Continuous drawing."
        msg_24 = "Bird's eye view drawing."
        msg_25 = "Shows/hides the operation panel."
        msg_26 = "Displays contour lines."
        msg_27 = "Number of contour level lines."
        msg_28 = "Displays contour color."
        msg_29 = "Logarithmic contour levels."
        msg_30 = "Logarithmic index of contour levels."
        msg_31 = "Displays the drawing results upside down."
        msg_32 = "Displays results of the drawing, reversed left to right."
        msg_32a = "Displays results of the drawing, reversed height."
        msg_32b = "x-axis and y-axis are reversed."
        msg_33 = "Displays the height meter."
        msg_34 = "Displays dimension assistance lines."
        msg_35 = "Interpolates contour colors."
        msg_36 = "Reverses the contour color change."
        msg_37 = "Light blue ⇔ Red color change"
        msg_38 = "Blue ⇔ Red color change."
        msg_39 = "White ⇔ Red color change."
        msg_40 = "White ⇔ Green color change."
        msg_41 = "White ⇔ Blue color change."
        msg_42 = "White ⇔ Black color change."
        msg_43 = "Drive list for file selection."
        msg_44 = "Directory list for file selection."
        msg_45 = "File list for file selection."
        msg_46 = "Extension filter for file selection."
        msg_47 = "Reflects changes to the extension filter."
        msg_48 = "X-directional magnification ratio of drawing results."
        msg_49 = "Y-directional magnification ratio of drawing results."
        msg_50 = "Overall magnification of drawing results."
        msg_51 = "Limits the screen size when enlarging images."
        msg_52 = "Axis label text size."
        msg_53 = "Axis scale character size."
        msg_54 = "Height meter character size."
        msg_55 = "Character type."
        msg_56 = "Character font"
        msg_57 = "Contour Level number of the structure lines."
        msg_58 = "Thickness of the structure lines."
        msg_59 = "Color of the structure lines."
        msg_60 = "Selects as drawing target"
        msg_61 = "Path and file name of the drawing data."
        msg_62 = "Slides horizontally, if the contents of the left box are long."
        msg_63 = "Displays the contents of the drawing file."
        msg_64 = "Number of the drawing page displayed."
        msg_65 = "Showing structure lines."
        msg_66 = "Path and file name of drawing data for the structure lines."
        msg_67 = "Displays the contents of the structure line file."
        msg_68 = "Number of the structure line page displayed."
        msg_69 = "Synchronizes structure line pages."
        msg_70 = "Type of coordinates (square/circle)."
        msg_71 = "Horizontal Title."
        msg_72 = "Sets the origin at the middle/left end of the horizontal axis."
        msg_73 = "Horizontal axis scale line unit."
        msg_74 = "Displacement width for horizontal axis scale line."
        msg_75 = "Number of decimal places in the horizontal axis scale."
        msg_76 = "Vertical axis title."
        msg_77 = "Sets the origin at the middle/bottom end of the vertical axis."
        msg_78 = "Vertical axis scale line unit."
        msg_79 = "Displacement width for vertical axis scale line."
        msg_80 = "Number of decimal places in the vertical axis scale."

    End Sub

End Class
