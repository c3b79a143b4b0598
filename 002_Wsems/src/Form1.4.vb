' Event handlers for two parallel groups of input controls on Form1, the F group and the L group,
' which have the same shape. Selecting item 0 in ListBox_F1 or ListBox_L1 shows the matching index
' list and enables the size fields; selecting any other item swaps in ListBox_F2/L2 with its
' button instead. ListBox_F4 and ListBox_L4 then relabel the extra parameter fields and enable
' them according to the chosen index. Double-clicking a field reuses Form7 as a help window placed
' beside this form, filling it with an image from the picture folder and a message text, then
' sizing it through the shared kfrm flag and Scl7. The selection and TextChanged handlers show
' Add_F0 or Add_L0 while Cancel_F or Cancel_L is visible, and the G-duty and offset boxes are
' clamped to 0..1.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only item 0 is tested, so if several items are selected and item 0 is one of them, the
    ''' index-list layout still wins. TextBox_F8 and TextBox_F9 are enabled here for any index;
    ''' ListBox_F4_SelectedIndexChanged narrows them by the chosen index the next time its selection
    ''' changes.
    ''' </summary>
    Private Sub ListBox_F1_SelectedIndexChanged(sender As Object, e As EventArgs)
        If ListBox_F1.GetSelected(0) Then
            ListBox_F4.Visible = True
            ListBox_F2.Visible = False
            Button_F2.Visible = False
            TextBox_F4.Enabled = True
            TextBox_F5.Enabled = True
            TextBox_F8.Enabled = True
            TextBox_F9.Enabled = True
        Else
            ListBox_F4.Visible = False
            ListBox_F2.Visible = True
            Button_F2.Visible = True
            TextBox_F4.Enabled = False
            TextBox_F5.Enabled = False
            TextBox_F8.Enabled = False
            TextBox_F9.Enabled = False
        End If
        ' Add_F0 becomes visible only while Cancel_F is visible. The same check opens each F-group
        ' selection and TextChanged handler, so any edit reveals it.
        If Cancel_F.Visible = True Then
            Add_F0.Visible = True
        End If
    End Sub

    Private Sub ListBox_F4_SelectedIndexChanged(sender As Object, e As EventArgs)
        If Cancel_F.Visible = True Then
            Add_F0.Visible = True
        End If

        ' The extra F8 field is used for index 2 and for every index from 10 up; F9 is used only
        ' from 10 up. For example, index 2 enables F8 but not F9, and index 11 enables both. No
        ' selection (-1) falls into Else for both checks and disables them.
        If (ListBox_F1.SelectedIndex = 0) And ((ListBox_F4.SelectedIndex = 2) Or (ListBox_F4.SelectedIndex >= 10)) Then   '' - SPECIAL
            TextBox_F8.Enabled = True
        Else
            TextBox_F8.Enabled = False
        End If

        If (ListBox_F1.SelectedIndex = 0) And (ListBox_F4.SelectedIndex >= 10) Then   '' - SPECIAL
            TextBox_F9.Enabled = True
        Else
            TextBox_F9.Enabled = False
        End If

        ' Only index exactly 10 turns the width fields into G-period and G-tilt in degrees. Index
        ' 11 or higher enables F9 but keeps the x-width and y-width labels in um.
        If ListBox_F4.SelectedIndex = 10 Then
            Label_F4.Text = "G-period"
            Label_F4.ForeColor = Color.Red
            Label_F5.Text = "G-tilt"
            Label_F5.ForeColor = Color.Red
            Label_F5a.Text = "deg"
        Else
            Label_F4.Text = "x-width"
            Label_F4.ForeColor = Color.Black
            Label_F5.Text = "y-width"
            Label_F5.ForeColor = Color.Black
            Label_F5a.Text = "um"
        End If


        ' Choosing index 2 resets TextBox_F8 to "0.0" every time, so any earlier value typed there
        ' is discarded.
        If ListBox_F4.SelectedIndex = 2 Then   'cal-area
            Label_F8.Text = "Ovality"
            Label_F8.ForeColor = Color.Red
            TextBox_F8.Text = "0.0"
            Label_F9.Text = ""
        ElseIf ListBox_F4.SelectedIndex >= 10 Then
            Label_F8.Text = "G-duty"
            Label_F8.ForeColor = Color.Red
            ' AndAlso keeps CSng from running on non-numeric text. A zero duty becomes 0.5. The
            ' assignment raises TextBox_F8_TextChanged, where 0.5 passes the 0..1 clamp unchanged.
            If IsNumeric(TextBox_F8.Text) AndAlso CSng(TextBox_F8.Text) = 0.0 Then
                TextBox_F8.Text = "0.5"
            End If
            Label_F9.Text = "G-offset"
        Else
            Label_F8.Text = ""
            Label_F8.ForeColor = Color.Black
            Label_F9.Text = ""
        End If
        ' This runs after the branches above, so PostExposure blanks both labels whatever index
        ' was chosen. The red colour set above stays on the now-empty Label_F8.
        If ListBox_F1.SelectedIndex = 1 Then  ' PostExposure
            Label_F8.Text = ""
            Label_F9.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Help window for field F1. Every double-click handler in this file repeats this sequence and
    ''' differs only in the picture file and the message variable it uses.
    ''' </summary>
    Private Sub TextBox_F1_doubleclick(sender As Object, e As EventArgs)
        ' Hiding Form7, Form9 and Form10 first leaves only one help window open. Hiding and
        ' reshowing Form7 brings it back even if it was already open with another field's help.
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        ' The window is placed 528 px to the right of this form's top-left corner, at the same
        ' height.
        Form7.Location = Me.Location + New Point(528, 0)
        ' CurDir is the process working directory, so the picture is found only if the program
        ' runs from the folder that holds the picture subfolder.
        Dim imgtxt As String = CurDir + "\picture\1_f01.png"
        If System.IO.File.Exists(imgtxt) = True Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As System.Drawing.Image = Form7.PictureBox1.Image
            ' Image.FromFile keeps the file open for as long as the image lives. The previous
            ' image is disposed only after the PictureBox holds the new one, so the control never
            ' shows a disposed image.
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(imgtxt)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            ' The file is opened a second time, read-only, just to read its pixel size. The box
            ' height keeps the image's aspect ratio at the current box width: width 500 with an
            ' 800x400 picture gives 500*400/800 = 250. The Double result is rounded when stored in
            ' the Integer Height.
            Using fs As New System.IO.FileStream(imgtxt, IO.FileMode.Open, IO.FileAccess.Read), img As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                Form7.PictureBox1.Height = Form7.PictureBox1.Width * img.Height / img.Width
            End Using
        Else
            ' With no picture the box collapses to zero height, and Form7 shows only the text.
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg1_f01
        ' kfrm is set to 1 before Scl7 runs, so Scl7 sees Form1 as the caller. The form height is
        ' computed afterwards so that it uses the TextBox1 height as Scl7 leaves it, plus the
        ' picture height and 42 px.
        kfrm = 1
        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' Text edits only reveal Add_F0; no value checks are done for this field.
    ''' </summary>
    Private Sub TextBox_F1_TextChanged(sender As Object, e As EventArgs)
        If Cancel_F.Visible = True Then
            Add_F0.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Same help sequence as for F1, using 1_f02.png and msg1_f02.
    ''' </summary>
    Private Sub TextBox_F2_doubleclick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(528, 0)
        Dim imgtxt As String = CurDir + "\picture\1_f02.png"
        If System.IO.File.Exists(imgtxt) = True Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As System.Drawing.Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(imgtxt)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(imgtxt, IO.FileMode.Open, IO.FileAccess.Read), img As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                Form7.PictureBox1.Height = Form7.PictureBox1.Width * img.Height / img.Width
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg1_f02
        kfrm = 1
        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

    End Sub

    Private Sub TextBox_F2_TextChanged(sender As Object, e As EventArgs)
        If Cancel_F.Visible = True Then
            Add_F0.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Same help sequence, using 1_f03.png and msg1_f03.
    ''' </summary>
    Private Sub TextBox_F3_doubleclick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(528, 0)
        Dim imgtxt As String = CurDir + "\picture\1_f03.png"
        If System.IO.File.Exists(imgtxt) = True Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As System.Drawing.Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(imgtxt)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(imgtxt, IO.FileMode.Open, IO.FileAccess.Read), img As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                Form7.PictureBox1.Height = Form7.PictureBox1.Width * img.Height / img.Width
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg1_f03
        kfrm = 1
        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub TextBox_F3_TextChanged(sender As Object, e As EventArgs)
        If Cancel_F.Visible = True Then
            Add_F0.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Same help sequence, using 1_f04.png and msg1_f04. The help stays tied to the field even when
    ''' index 10 relabels it G-period.
    ''' </summary>
    Private Sub TextBox_F4_doubleclick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(528, 0)
        Dim imgtxt As String = CurDir + "\picture\1_f04.png"
        If System.IO.File.Exists(imgtxt) = True Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As System.Drawing.Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(imgtxt)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(imgtxt, IO.FileMode.Open, IO.FileAccess.Read), img As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                Form7.PictureBox1.Height = Form7.PictureBox1.Width * img.Height / img.Width
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg1_f04
        kfrm = 1
        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub TextBox_F4_TextChanged(sender As Object, e As EventArgs)
        If Cancel_F.Visible = True Then
            Add_F0.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Same help sequence, using 1_f05.png and msg1_f05.
    ''' </summary>
    Private Sub TextBox_F5_doubleclick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(528, 0)
        Dim imgtxt As String = CurDir + "\picture\1_f05.png"
        If System.IO.File.Exists(imgtxt) = True Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As System.Drawing.Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(imgtxt)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(imgtxt, IO.FileMode.Open, IO.FileAccess.Read), img As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                Form7.PictureBox1.Height = Form7.PictureBox1.Width * img.Height / img.Width
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg1_f05
        kfrm = 1
        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub TextBox_F5_TextChanged(sender As Object, e As EventArgs)
        If Cancel_F.Visible = True Then
            Add_F0.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Same help sequence, using 1_f06.png and msg1_f06.
    ''' </summary>
    Private Sub TextBox_F6_doubleclick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(528, 0)
        Dim imgtxt As String = CurDir + "\picture\1_f06.png"
        If System.IO.File.Exists(imgtxt) = True Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As System.Drawing.Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(imgtxt)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(imgtxt, IO.FileMode.Open, IO.FileAccess.Read), img As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                Form7.PictureBox1.Height = Form7.PictureBox1.Width * img.Height / img.Width
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg1_f06
        kfrm = 1
        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub TextBox_F6_TextChanged(sender As Object, e As EventArgs)
        If Cancel_F.Visible = True Then
            Add_F0.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Same help sequence, using 1_f07.png and msg1_f07.
    ''' </summary>
    Private Sub TextBox_F7_doubleclick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(528, 0)
        Dim imgtxt As String = CurDir + "\picture\1_f07.png"
        If System.IO.File.Exists(imgtxt) = True Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As System.Drawing.Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(imgtxt)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(imgtxt, IO.FileMode.Open, IO.FileAccess.Read), img As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                Form7.PictureBox1.Height = Form7.PictureBox1.Width * img.Height / img.Width
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg1_f07
        kfrm = 1
        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub TextBox_F7_TextChanged(sender As Object, e As EventArgs)
        If Cancel_F.Visible = True Then
            Add_F0.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Field F8 has two meanings, so its help depends on ListBox_F4 the same way its label does.
    ''' </summary>
    Private Sub TextBox_F8_doubleclick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(528, 0)


        Dim imgtxt As String

        ' Index 10 or higher, where the label reads G-duty, selects the 1_f08a picture and text.
        ' Index 2 (Ovality) and every other index use 1_f08. The message is set before the image
        ' here, which changes nothing because Scl7 runs after both.
        If ListBox_F4.SelectedIndex >= 10 Then
            imgtxt = CurDir + "\picture\1_f08a.png"

            Form7.TextBox1.Text = msg1_f08a
        Else
            imgtxt = CurDir + "\picture\1_f08.png"
            Form7.TextBox1.Text = msg1_f08
        End If
        kfrm = 1
        If System.IO.File.Exists(imgtxt) = True Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As System.Drawing.Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(imgtxt)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(imgtxt, IO.FileMode.Open, IO.FileAccess.Read), img As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                Form7.PictureBox1.Height = Form7.PictureBox1.Width * img.Height / img.Width
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' Clamps G-duty to 0..1, but only while ListBox_F4 is at index 10 or higher. Ovality at index
    ''' 2 is left unbounded.
    ''' </summary>
    Private Sub TextBox_F8_TextChanged(sender As Object, e As EventArgs)
        If Cancel_F.Visible = True Then
            Add_F0.Visible = True
        End If

        If ListBox_F4.SelectedIndex < 10 Then
            Exit Sub
        End If

        ' Text that is not yet a number is left alone while typing, for example "-" or "" — only a
        ' complete numeric value is clamped.
        If Not IsNumeric(TextBox_F8.Text) Then
            Exit Sub
        End If

        ' "1.5" is replaced by "1.0" and "-0.2" by "0.0". Each replacement raises this handler
        ' again, which finds the new value in range and does nothing more. Exit Sub stops the
        ' second comparison from reading the text again after the replacement.
        If CSng(TextBox_F8.Text) > 1.0 Then
            TextBox_F8.Text = "1.0"
            Exit Sub
        End If

        If CSng(TextBox_F8.Text) < 0.0 Then
            TextBox_F8.Text = "0.0"
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Same help sequence, using 1_f09.png and msg1_f09.
    ''' </summary>
    Private Sub TextBox_F9_doubleclick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(528, 0)
        Dim imgtxt As String = CurDir + "\picture\1_f09.png"
        If System.IO.File.Exists(imgtxt) = True Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As System.Drawing.Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(imgtxt)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(imgtxt, IO.FileMode.Open, IO.FileAccess.Read), img As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                Form7.PictureBox1.Height = Form7.PictureBox1.Width * img.Height / img.Width
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg1_f09
        kfrm = 1
        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' Unlike F8, the G-offset clamp to 0..1 does not depend on the ListBox_F4 index. It applies
    ''' whenever the text is numeric.
    ''' </summary>
    Private Sub TextBox_F9_TextChanged(sender As Object, e As EventArgs)
        If Cancel_F.Visible = True Then
            Add_F0.Visible = True
        End If

        If Not IsNumeric(TextBox_F9.Text) Then
            Exit Sub
        End If

        ' A value above 1 becomes "1.0" and a value below 0 becomes "0.0". The re-raised
        ' TextChanged then sees an in-range value and leaves it.
        If CSng(TextBox_F9.Text) > 1.0 Then
            TextBox_F9.Text = "1.0"
            Exit Sub
        End If

        If CSng(TextBox_F9.Text) < 0.0 Then
            TextBox_F9.Text = "0.0"
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' L-group counterpart of ListBox_F1_SelectedIndexChanged. This group has no F9-style field, so
    ''' only TextBox_L4, L5 and L8 are toggled.
    ''' </summary>
    Private Sub ListBox_L1_SelectedIndexChanged(sender As Object, e As EventArgs)
        If ListBox_L1.GetSelected(0) Then
            ListBox_L4.Visible = True
            ListBox_L2.Visible = False
            Button_L2.Visible = False
            TextBox_L4.Enabled = True
            TextBox_L5.Enabled = True
            TextBox_L8.Enabled = True
        Else
            ListBox_L4.Visible = False
            ListBox_L2.Visible = True
            Button_L2.Visible = True
            TextBox_L4.Enabled = False
            TextBox_L5.Enabled = False
            TextBox_L8.Enabled = False
        End If

        ' Add_L0 is revealed whenever Cancel_L is visible, matching the check used by the other
        ' L-group handlers.
        If Cancel_L.Visible = True Then
            Add_L0.Visible = True
        End If

        If Cancel_L.Visible = True Then
            Add_L0.Visible = True
        End If
    End Sub

    Private Sub ListBox_L4_SelectedIndexChanged(sender As Object, e As EventArgs)
        If Cancel_L.Visible = True Then
            Add_L0.Visible = True
        End If

        ' Enables L8 only when ListBox_L1 is at 0 and ListBox_L4 is at 2; no selection (-1)
        ' disables it.
        If (ListBox_L1.SelectedIndex = 0) And (ListBox_L4.SelectedIndex = 2) Then
            TextBox_L8.Enabled = True
        Else
            TextBox_L8.Enabled = False
        End If


        ' The Enabled value set here replaces the one just computed, so the final state depends
        ' only on ListBox_L4's index. For example, L1 = 1 with L4 = 2 leaves TextBox_L8 enabled,
        ' while the PostExposure step below blanks its label.
        If ListBox_L4.SelectedIndex = 2 Then   'cal-area
            Label_L8.Text = "Ovality"
            TextBox_L8.Enabled = True
        Else
            Label_L8.Text = ""
            TextBox_L8.Enabled = False
        End If
        ' Runs last so that PostExposure clears the Ovality label for any ListBox_L4 index.
        If ListBox_L1.SelectedIndex = 1 Then  ' PostExposure
            Label_L8.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Help window for field L1, using the same sequence as the F-group fields with the 1_l01
    ''' picture and msg1_l01.
    ''' </summary>
    Private Sub TextBox_L1_doubleclick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(528, 0)
        Dim imgtxt As String = CurDir + "\picture\1_l01.png"
        If System.IO.File.Exists(imgtxt) = True Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As System.Drawing.Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(imgtxt)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(imgtxt, IO.FileMode.Open, IO.FileAccess.Read), img As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                Form7.PictureBox1.Height = Form7.PictureBox1.Width * img.Height / img.Width
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg1_l01
        kfrm = 1
        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' Text edits only reveal Add_L0; no value checks are done for this field.
    ''' </summary>
    Private Sub TextBox_L1_TextChanged(sender As Object, e As EventArgs)
        If Cancel_L.Visible = True Then
            Add_L0.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Same help sequence, using 1_l02.png and msg1_l02.
    ''' </summary>
    Private Sub TextBox_L2_doubleclick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(528, 0)
        Dim imgtxt As String = CurDir + "\picture\1_l02.png"
        If System.IO.File.Exists(imgtxt) = True Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As System.Drawing.Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(imgtxt)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(imgtxt, IO.FileMode.Open, IO.FileAccess.Read), img As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                Form7.PictureBox1.Height = Form7.PictureBox1.Width * img.Height / img.Width
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg1_l02
        kfrm = 1
        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub TextBox_L2_TextChanged(sender As Object, e As EventArgs)
        If Cancel_L.Visible = True Then
            Add_L0.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Same help sequence, using 1_l03.png and msg1_l03.
    ''' </summary>
    Private Sub TextBox_L3_doubleclick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(528, 0)
        Dim imgtxt As String = CurDir + "\picture\1_l03.png"
        If System.IO.File.Exists(imgtxt) = True Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As System.Drawing.Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(imgtxt)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(imgtxt, IO.FileMode.Open, IO.FileAccess.Read), img As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                Form7.PictureBox1.Height = Form7.PictureBox1.Width * img.Height / img.Width
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg1_l03
        kfrm = 1
        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub TextBox_L3_TextChanged(sender As Object, e As EventArgs)
        If Cancel_L.Visible = True Then
            Add_L0.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Same help sequence, using 1_l04.png and msg1_l04.
    ''' </summary>
    Private Sub TextBox_L4_doubleclick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(528, 0)
        Dim imgtxt As String = CurDir + "\picture\1_l04.png"
        If System.IO.File.Exists(imgtxt) = True Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As System.Drawing.Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(imgtxt)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(imgtxt, IO.FileMode.Open, IO.FileAccess.Read), img As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                Form7.PictureBox1.Height = Form7.PictureBox1.Width * img.Height / img.Width
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg1_l04
        kfrm = 1
        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

End Class
