' Handles events on the main window. Double-clicking list entries or the S text boxes opens Form7
' beside this form with a message and, when a matching PNG exists under the picture folder of the
' current directory, that image scaled to keep its aspect ratio. Each of these handlers first
' hides Form7, Form9 and Form10, then fills Form7, sets kfrm to 1 and calls Scl7, and finally
' sizes Form7 from its text box and picture heights. Text changes in the A3, A4, S1 and S2 boxes
' show the Add_?0 button of any group whose Cancel button is visible, and they tint Button_draw.
' Edit_M switches the M group into edit mode and locks every other group and main button, or calls
' Strct when the M list has items but none is selected.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps the selected F4 entry to an image file and a message, shows both in Form7 and resizes
    ''' Form7 to fit. Entries 1 to 17 use picture\1_ffNN.png, where NN is the index written with two
    ''' digits.
    ''' </summary>
    Private Sub ListBox_F4_DoubleClick(sender As Object, e As EventArgs)
        ' Hiding all three side forms first leaves Form7 as the only one of them visible,
        ' whichever one was open before.
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        ' Puts Form7's top-left corner 528 px to the right of this form's top-left corner at the
        ' same height; for example, this form at (100, 50) puts Form7 at (628, 50).
        Form7.Location = Me.Location + New Size(528, 0)
        ' The path stays empty when SelectedIndex is -1 or above 17. File.Exists then fails, the
        ' picture area collapses to height 0 and TextBox1 keeps the text it had before.
        Dim str4 As String = ""
        If ListBox_F4.SelectedIndex = 0 Then
            ' Index 0 points at the working directory itself, not at a file. File.Exists returns
            ' False for a directory, so this entry shows only its message, with no picture.
            str4 = CurDir & ""
            Form7.TextBox1.Text = msg1_f_3
        ElseIf ListBox_F4.SelectedIndex = 1 Then
            str4 = CurDir & "\picture\1_ff01.png"
            Form7.TextBox1.Text = msg1_ff01
        ElseIf ListBox_F4.SelectedIndex = 2 Then
            str4 = CurDir & "\picture\1_ff02.png"
            Form7.TextBox1.Text = msg1_ff02
        ElseIf ListBox_F4.SelectedIndex = 3 Then
            str4 = CurDir & "\picture\1_ff03.png"
            Form7.TextBox1.Text = msg1_ff03
        ElseIf ListBox_F4.SelectedIndex = 4 Then
            str4 = CurDir & "\picture\1_ff04.png"
            Form7.TextBox1.Text = msg1_ff04
        ElseIf ListBox_F4.SelectedIndex = 5 Then
            str4 = CurDir & "\picture\1_ff05.png"
            Form7.TextBox1.Text = msg1_ff05
        ElseIf ListBox_F4.SelectedIndex = 6 Then
            str4 = CurDir & "\picture\1_ff06.png"
            Form7.TextBox1.Text = msg1_ff06
        ElseIf ListBox_F4.SelectedIndex = 7 Then
            str4 = CurDir & "\picture\1_ff07.png"
            Form7.TextBox1.Text = msg1_ff07
        ElseIf ListBox_F4.SelectedIndex = 8 Then
            str4 = CurDir & "\picture\1_ff08.png"
            Form7.TextBox1.Text = msg1_ff08
        ElseIf ListBox_F4.SelectedIndex = 9 Then
            str4 = CurDir & "\picture\1_ff09.png"
            Form7.TextBox1.Text = msg1_ff09
        ElseIf ListBox_F4.SelectedIndex = 10 Then
            str4 = CurDir & "\picture\1_ff10.png"
            Form7.TextBox1.Text = msg1_ff10
        ElseIf ListBox_F4.SelectedIndex = 11 Then
            str4 = CurDir & "\picture\1_ff11.png"
            Form7.TextBox1.Text = msg1_ff11
        ElseIf ListBox_F4.SelectedIndex = 12 Then
            str4 = CurDir & "\picture\1_ff12.png"
            Form7.TextBox1.Text = msg1_ff12
        ElseIf ListBox_F4.SelectedIndex = 13 Then
            str4 = CurDir & "\picture\1_ff13.png"
            Form7.TextBox1.Text = msg1_ff13
        ElseIf ListBox_F4.SelectedIndex = 14 Then
            str4 = CurDir & "\picture\1_ff14.png"
            Form7.TextBox1.Text = msg1_ff14
        ElseIf ListBox_F4.SelectedIndex = 15 Then
            str4 = CurDir & "\picture\1_ff15.png"
            Form7.TextBox1.Text = msg1_ff15
        ElseIf ListBox_F4.SelectedIndex = 16 Then
            str4 = CurDir & "\picture\1_ff16.png"
            Form7.TextBox1.Text = msg1_ff16
        ElseIf ListBox_F4.SelectedIndex = 17 Then
            str4 = CurDir & "\picture\1_ff17.png"
            Form7.TextBox1.Text = msg1_ff17
        End If

        kfrm = 1
        If System.IO.File.Exists(str4) Then
            ' 画像の読込
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            ' The previous image is kept aside and disposed only after the new one is assigned, so
            ' the PictureBox never holds a disposed image. Image.FromFile keeps its source file
            ' open until the image is disposed, so this disposal also releases the earlier file.
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(str4)
            ' The Using block below opens the file a second time only to read its pixel size. It
            ' sets the box height to width × imageHeight ÷ imageWidth, rounded by CInt; for
            ' example, a 480 px wide box and an 800×600 image give 480 × 600 ÷ 800 = 360 px.
            If oldImg IsNot Nothing Then oldImg.Dispose()
            '元画像の大きさを調べる
            Using fs As New System.IO.FileStream(str4, System.IO.FileMode.Open, System.IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                'PictureBoxの大きさに関係なくアスペクト比を保って表示する
                Form7.PictureBox1.Height = CInt(CDbl(Form7.PictureBox1.Width * img.Height) / CDbl(img.Width))
            End Using
        Else
            ' With no file the picture takes no height, so Form7's height below becomes the text
            ' box height plus 42.
            Form7.PictureBox1.Height = 0
        End If
        ' Scl7 runs before the height sum, so Form7's height uses TextBox1's height as it stands
        ' after that call.
        Scl7()
        ' Form7's height is the text box height plus the picture height plus a fixed 42 px; for
        ' example, 120 + 360 + 42 = 522.
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub ListBox_L1_DoubleClick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Size(528, 0)
        ' The path is the working directory for every L1 entry, so File.Exists is False and the
        ' picture height is always set to 0; only the message differs between the entries.
        Dim str4 As String = CurDir & ""
        If System.IO.File.Exists(str4) Then
            ' 画像の読込
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(str4)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            '元画像の大きさを調べる
            Using fs As New System.IO.FileStream(str4, System.IO.FileMode.Open, System.IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                'PictureBoxの大きさに関係なくアスペクト比を保って表示する
                Form7.PictureBox1.Height = CInt(CDbl(Form7.PictureBox1.Width * img.Height) / CDbl(img.Width))
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        ' Only indices 0 and 1 set the text. Any other selection leaves TextBox1 showing the
        ' previous message.
        If ListBox_L1.SelectedIndex = 0 Then
            Form7.TextBox1.Text = msg1_l01a
        ElseIf ListBox_L1.SelectedIndex = 1 Then
            Form7.TextBox1.Text = msg1_l01b
        End If
        kfrm = 1
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' Follows the same flow as the F4 handler, using picture\1_llNN.png for indices 0 to 9.
    ''' </summary>
    Private Sub ListBox_L4_DoubleClick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Size(528, 0)
        ' Stays empty for any index outside 0 to 9, which leads to the no-picture branch below.
        Dim str4 As String = ""
        If ListBox_L4.SelectedIndex = 0 Then
            str4 = CurDir & "\picture\1_ll00.png"
            Form7.TextBox1.Text = msg1_ll00
        ElseIf ListBox_L4.SelectedIndex = 1 Then
            str4 = CurDir & "\picture\1_ll01.png"
            Form7.TextBox1.Text = msg1_ll01
        ElseIf ListBox_L4.SelectedIndex = 2 Then
            str4 = CurDir & "\picture\1_ll02.png"
            Form7.TextBox1.Text = msg1_ll02
        ElseIf ListBox_L4.SelectedIndex = 3 Then
            str4 = CurDir & "\picture\1_ll03.png"
            Form7.TextBox1.Text = msg1_ll03
        ElseIf ListBox_L4.SelectedIndex = 4 Then
            str4 = CurDir & "\picture\1_ll04.png"
            Form7.TextBox1.Text = msg1_ll04
        ElseIf ListBox_L4.SelectedIndex = 5 Then
            str4 = CurDir & "\picture\1_ll05.png"
            Form7.TextBox1.Text = msg1_ll05
        ElseIf ListBox_L4.SelectedIndex = 6 Then
            str4 = CurDir & "\picture\1_ll06.png"
            Form7.TextBox1.Text = msg1_ll06
        ElseIf ListBox_L4.SelectedIndex = 7 Then
            str4 = CurDir & "\picture\1_ll07.png"
            Form7.TextBox1.Text = msg1_ll07
        ElseIf ListBox_L4.SelectedIndex = 8 Then
            str4 = CurDir & "\picture\1_ll08.png"
            Form7.TextBox1.Text = msg1_ll08
        ElseIf ListBox_L4.SelectedIndex = 9 Then
            str4 = CurDir & "\picture\1_ll09.png"
            Form7.TextBox1.Text = msg1_ll09
        End If

        ' Every handler here that opens Form7 sets kfrm to 1 before it calls Scl7.
        kfrm = 1
        If System.IO.File.Exists(str4) Then
            ' 画像の読込
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(str4)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            '元画像の大きさを調べる
            Using fs As New System.IO.FileStream(str4, System.IO.FileMode.Open, System.IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                'PictureBoxの大きさに関係なくアスペクト比を保って表示する
                Form7.PictureBox1.Height = CInt(CDbl(Form7.PictureBox1.Width * img.Height) / CDbl(img.Width))
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' Clicking the M1 list checks its radio button, so using the list also selects it as the
    ''' active M choice.
    ''' </summary>
    Private Sub ListBox_M1_Click(sender As Object, e As EventArgs)
        RadioButton_M1.Checked = True
    End Sub

    Private Sub ListBox_M2_Click(sender As Object, e As EventArgs)
        RadioButton_M2.Checked = True
    End Sub

    ''' <summary>
    ''' The M3, M4 and M5 text boxes all check RadioButton_M3, so all three count as one choice.
    ''' </summary>
    Private Sub TextBox_M3_Click(sender As Object, e As EventArgs)
        RadioButton_M3.Checked = True
    End Sub

    Private Sub TextBox_M4_Click(sender As Object, e As EventArgs)
        RadioButton_M3.Checked = True
    End Sub

    Private Sub TextBox_M5_Click(sender As Object, e As EventArgs)
        RadioButton_M3.Checked = True
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both for the button being checked and for the one being unchecked, so a
    ''' switch among xz, yz and xy runs these hides twice. Hiding a form that is already hidden
    ''' changes nothing.
    ''' </summary>
    Private Sub RadioButton_xz_CheckedChanged(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
    End Sub

    Private Sub RadioButton_yz_CheckedChanged(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
    End Sub

    Private Sub RadioButton_xy_CheckedChanged(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
    End Sub
    Private Sub HScrolledListBox_M_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub Panel15_Paint(sender As Object, e As PaintEventArgs)
    End Sub

    ''' <summary>
    ''' Any text other than exactly "-" counts as a real value.
    ''' </summary>
    Private Sub TextBox_A3_TextChanged(sender As Object, e As EventArgs)
        If TextBox_A3.Text <> "-" Then
            ' A visible Cancel button marks a group whose edit mode is open, as Edit_M sets it for
            ' M. Only those groups get their Add_?0 button shown.
            If Cancel_M.Visible = True Then
                Add_M0.Visible = True
            End If
            If Cancel_B.Visible = True Then
                Add_B0.Visible = True
            End If
            If Cancel_F.Visible = True Then
                Add_F0.Visible = True
            End If
            If Cancel_L.Visible = True Then
                Add_L0.Visible = True
            End If
            ' Gives Button_draw a light red back color (RGB 255, 192, 192) after a value change.
            Button_draw.BackColor = Color.FromArgb(255, 192, 192)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same rule as the A3 handler, here for the A4 box.
    ''' </summary>
    Private Sub TextBox_A4_TextChanged(sender As Object, e As EventArgs)
        If TextBox_A4.Text <> "-" Then
            If Cancel_M.Visible = True Then
                Add_M0.Visible = True
            End If
            If Cancel_B.Visible = True Then
                Add_B0.Visible = True
            End If
            If Cancel_F.Visible = True Then
                Add_F0.Visible = True
            End If
            If Cancel_L.Visible = True Then
                Add_L0.Visible = True
            End If
            Button_draw.BackColor = Color.FromArgb(255, 192, 192)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same rule as the A3 handler, here for the S1 box; the S2 handler below does the
    ''' same.
    ''' </summary>
    Private Sub TextBox_S1_TextChanged(sender As Object, e As EventArgs)
        If TextBox_S1.Text <> "-" Then
            If Cancel_M.Visible = True Then
                Add_M0.Visible = True
            End If
            If Cancel_B.Visible = True Then
                Add_B0.Visible = True
            End If
            If Cancel_F.Visible = True Then
                Add_F0.Visible = True
            End If
            If Cancel_L.Visible = True Then
                Add_L0.Visible = True
            End If
            Button_draw.BackColor = Color.FromArgb(255, 192, 192)
        End If
    End Sub

    Private Sub TextBox_S2_TextChanged(sender As Object, e As EventArgs)
        If TextBox_S2.Text <> "-" Then
            If Cancel_M.Visible = True Then
                Add_M0.Visible = True
            End If
            If Cancel_B.Visible = True Then
                Add_B0.Visible = True
            End If
            If Cancel_F.Visible = True Then
                Add_F0.Visible = True
            End If
            If Cancel_L.Visible = True Then
                Add_L0.Visible = True
            End If
            Button_draw.BackColor = Color.FromArgb(255, 192, 192)
        End If
    End Sub

    ''' <summary>
    ''' Shows picture\1_S01.png with msg1_s01. The S2 to S4 handlers below differ only in the file
    ''' name and the message.
    ''' </summary>
    Private Sub TextBox_S1_DoubleClick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Size(528, 0)
        Dim str4 As String = CurDir & "\picture\1_S01.png"
        If System.IO.File.Exists(str4) Then
            ' 画像の読込
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(str4)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            '元画像の大きさを調べる
            Using fs As New System.IO.FileStream(str4, System.IO.FileMode.Open, System.IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                'PictureBoxの大きさに関係なくアスペクト比を保って表示する
                Form7.PictureBox1.Height = CInt(CDbl(Form7.PictureBox1.Width * img.Height) / CDbl(img.Width))
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        ' The text is set after the image is loaded. This order does not change the result,
        ' because Form7's height is computed only at the end.
        Form7.TextBox1.Text = msg1_s01
        kfrm = 1
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub TextBox_S2_DoubleClick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Size(528, 0)
        Dim str4 As String = CurDir & "\picture\1_S02.png"
        If System.IO.File.Exists(str4) Then
            ' 画像の読込
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(str4)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            '元画像の大きさを調べる
            Using fs As New System.IO.FileStream(str4, System.IO.FileMode.Open, System.IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                'PictureBoxの大きさに関係なくアスペクト比を保って表示する
                Form7.PictureBox1.Height = CInt(CDbl(Form7.PictureBox1.Width * img.Height) / CDbl(img.Width))
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg1_s02
        kfrm = 1
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub TextBox_S3_DoubleClick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Size(528, 0)
        Dim str4 As String = CurDir & "\picture\1_S03.png"
        If System.IO.File.Exists(str4) Then
            ' 画像の読込
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(str4)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            '元画像の大きさを調べる
            Using fs As New System.IO.FileStream(str4, System.IO.FileMode.Open, System.IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                'PictureBoxの大きさに関係なくアスペクト比を保って表示する
                Form7.PictureBox1.Height = CInt(CDbl(Form7.PictureBox1.Width * img.Height) / CDbl(img.Width))
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg1_s03
        kfrm = 1
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub TextBox_S4_DoubleClick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Size(528, 0)
        Dim str4 As String = CurDir & "\picture\1_S04.png"
        If System.IO.File.Exists(str4) Then
            ' 画像の読込
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(str4)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            '元画像の大きさを調べる
            Using fs As New System.IO.FileStream(str4, System.IO.FileMode.Open, System.IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                'PictureBoxの大きさに関係なくアスペクト比を保って表示する
                Form7.PictureBox1.Height = CInt(CDbl(Form7.PictureBox1.Width * img.Height) / CDbl(img.Width))
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg1_s04
        kfrm = 1
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub Label_a4_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Puts the M group into edit mode and locks the other groups, the lists and the main buttons
    ''' until the edit ends.
    ''' </summary>
    Private Sub Edit_M_Click(sender As Object, e As EventArgs)
        Call HScrolledListBox_M_Click(Me, System.EventArgs.Empty)
        ' With an empty list the M panel opens for a first entry, with Add_M0 already visible.
        ' Clear stays enabled in this branch, unlike in the selected-item branch below.
        If HScrolledListBox_M.Items.Count = 0 Then
            Add_M1.Visible = True
            Add_M2.Visible = True
            Add_M0.Visible = True
            Cancel_M.Visible = True
            Panel_M1.Enabled = True
            Edit_M.Visible = False
            Up_M.Visible = False
            Down_M.Visible = False
            Rm_M.Visible = False

            ' Hides every B, F and L button, so only the M group's controls can act while editing.
            Add_B1.Visible = False
            Add_B2.Visible = False
            Add_B0.Visible = False
            Cancel_B.Visible = False
            Edit_B.Visible = False
            Up_B.Visible = False
            Down_B.Visible = False
            Rm_B.Visible = False

            Add_F1.Visible = False
            Add_F2.Visible = False
            Add_F0.Visible = False
            Cancel_F.Visible = False
            Edit_F.Visible = False
            Up_F.Visible = False
            Down_F.Visible = False
            Rm_F.Visible = False

            Add_L1.Visible = False
            Add_L2.Visible = False
            Add_L0.Visible = False
            Cancel_L.Visible = False
            Edit_L.Visible = False
            Up_L.Visible = False
            Down_L.Visible = False
            Rm_L.Visible = False

            ' Disables all four lists, so no selection can change while the edit is open.
            HScrolledListBox_M.Enabled = False
            HScrolledListBox_B.Enabled = False
            HScrolledListBox_F.Enabled = False
            HScrolledListBox_L.Enabled = False

            ' Disables drawing, the next step, Open, Save, Transfer and ListBox1 for the length of
            ' the edit.
            Button_draw.Enabled = False
            Button_next.Enabled = False
            Open.Enabled = False
            Save.Enabled = False
            Transfer.Enabled = False
            ListBox1.Enabled = False
            Exit Sub

        Else
            ' Scans for the first selected item. For example, with 3 items and item 1 selected, i
            ' = 0 is skipped and i = 1 enters edit mode and exits.
            For i = 0 To HScrolledListBox_M.Items.Count - 1
                If HScrolledListBox_M.GetSelected(i) Then
                    ' Re-selects an item that is already selected, so the selection does not
                    ' change.
                    HScrolledListBox_M.SetSelected(i, True)

                    Add_M1.Visible = True
                    Add_M2.Visible = True
                    ' Add_M0 is hidden here, unlike in the empty-list branch. The TextChanged
                    ' handlers show it again once an A3, A4, S1 or S2 value changes while Cancel_M
                    ' is visible.
                    Add_M0.Visible = False
                    Cancel_M.Visible = True
                    Panel_M1.Enabled = True
                    Edit_M.Visible = False
                    Up_M.Visible = False
                    Down_M.Visible = False
                    Rm_M.Visible = False

                    Add_B1.Visible = False
                    Add_B2.Visible = False
                    Add_B0.Visible = False
                    Cancel_B.Visible = False
                    Edit_B.Visible = False
                    Up_B.Visible = False
                    Down_B.Visible = False
                    Rm_B.Visible = False

                    Add_F1.Visible = False
                    Add_F2.Visible = False
                    Add_F0.Visible = False
                    Cancel_F.Visible = False
                    Edit_F.Visible = False
                    Up_F.Visible = False
                    Down_F.Visible = False
                    Rm_F.Visible = False

                    Add_L1.Visible = False
                    Add_L2.Visible = False
                    Add_L0.Visible = False
                    Cancel_L.Visible = False
                    Edit_L.Visible = False
                    Up_L.Visible = False
                    Down_L.Visible = False
                    Rm_L.Visible = False

                    HScrolledListBox_M.Enabled = False
                    HScrolledListBox_B.Enabled = False
                    HScrolledListBox_F.Enabled = False
                    HScrolledListBox_L.Enabled = False

                    Button_draw.Enabled = False
                    Button_next.Enabled = False
                    Open.Enabled = False
                    Save.Enabled = False
                    ' Clear is also disabled in this branch.
                    Clear.Enabled = False
                    Transfer.Enabled = False
                    ListBox1.Enabled = False
                    Exit Sub
                End If
            Next i
        End If
        ' Reached only when the list has items and none of them is selected, because both other
        ' branches exit early.
        Call Strct()
    End Sub

End Class
