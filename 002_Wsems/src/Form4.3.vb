' Shows a help popup for the fields on this form. Double-clicking a field hides Form9 and Form10
' and places Form7 beside this form. It then loads into Form7 a picture from the "picture" folder
' under the current directory and a matching message, and sizes Form7 to fit both. The picture's
' height is scaled from the picture box's width so the image keeps its proportions, or set to zero
' when the file is missing. Every popup sets kfrm to 4 and calls Scl7 after the text is set and
' before Form7's height is computed. The numeric fields share nvalue to decide whether a
' double-click shows help, and selection changes in the list boxes paint Run pink.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens Form7 with the picture and message for TextBox_G2. The same sequence of show, place,
    ''' load and size repeats in every double-click handler below, and only the file name and
    ''' message variable change.
    ''' </summary>
    Private Sub TextBox_G2_doubleclick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TextBox_G2.DoubleClick
        ' Form9 and Form10 are hidden so that, of these three forms, only Form7 is left visible
        ' when the handler ends.
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        ' Placement comes from the Location assignment that follows, not from StartPosition. Form7
        ' sits 285 pixels right of this form's top-left corner at the same top, so this form at
        ' (100, 50) puts Form7 at (385, 50).
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(285, 0)

        Dim path As String
        ' CurDir is the process's current working directory, which need not be the executable's
        ' folder. The picture is found only when that directory holds a "picture" subfolder.
        path = CurDir + "\picture\4_g02.png"
        If System.IO.File.Exists(path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            ' The previous image is held so it can be disposed only after the new one is assigned.
            ' Disposing it first would leave the picture box briefly pointing at a disposed image.
            Dim oldImg As Image = Form7.PictureBox1.Image
            ' Bitmap.FromFile keeps the file open for as long as the loaded image is alive, so the
            ' file stays in use while the popup shows it.
            Form7.PictureBox1.Image = System.Drawing.Bitmap.FromFile(path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            ' The file is opened a second time only to read its pixel size. Both the stream and
            ' this temporary image are disposed at End Using, and the displayed image is left
            ' untouched.
            Using fs As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Bitmap.FromStream(fs)
                ' Height keeps the image's aspect ratio at the box's current width. For example,
                ' width 250 with a 640 by 480 image gives 250 * 480 / 640 = 187.5, which CInt
                ' rounds to the even value 188.
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            ' With no picture file the box collapses to zero height, so the final form height
            ' covers only the text and the fixed margin.
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg4_g02
        kfrm = 4
        ' kfrm and the message are set before Scl7 runs. The next line reads TextBox1.Height after
        ' this call returns, so moving it above Scl7 would size the form from the earlier height.
        Scl7()
        ' Form height is text box height + picture height + 42. For example, 120 + 188 + 42 = 350,
        ' and with no picture 120 + 0 + 42 = 162.
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub ListBox_G3_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles ListBox_G3.SelectedIndexChanged
        ' Any selection change in ListBox_G3 paints Run light pink (255, 192, 192), the same color
        ' used by ListBox_I4 and ListBox_Ic. Nothing in these handlers sets it back.
        Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub NumericUpDown_G4_doubleclick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles NumericUpDown_G4.DoubleClick
        ' Help appears only when the value still equals nvalue, the value stored by the last
        ' double-click on G4 or G5. For example, with nvalue 3 and the value now 5 nothing is
        ' shown and nvalue becomes 5, so the next double-click at 5 opens the popup.
        If NumericUpDown_G4.Value = nvalue Then
            Form7.Hide()
            Form9.Hide()
            Form10.Hide()
            Form7.Show()
            Form7.StartPosition = FormStartPosition.Manual
            Form7.Location = Me.Location + New Point(285, 0)

            Dim path As String
            path = CurDir + "\picture\4_g04.png"
            If System.IO.File.Exists(path) Then
                Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
                Dim oldImg As Image = Form7.PictureBox1.Image
                Form7.PictureBox1.Image = System.Drawing.Bitmap.FromFile(path)
                If oldImg IsNot Nothing Then oldImg.Dispose()
                Using fs As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Bitmap.FromStream(fs)
                    Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
                End Using
            Else
                Form7.PictureBox1.Height = 0
            End If

            Form7.TextBox1.Text = msg4_g04
            kfrm = 4
            Scl7()
            Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
        End If

        ' The value is stored whether or not the popup opened. Because G5 writes the same field, a
        ' double-click on either control changes what the other compares against.
        nvalue = NumericUpDown_G4.Value
    End Sub

    Private Sub NumericUpDown_G5_doubleclick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles NumericUpDown_G5.DoubleClick
        ' Uses the same gate as G4 on the shared nvalue, so a G5 value equal to the last recorded
        ' G4 value also passes.
        If NumericUpDown_G5.Value = nvalue Then
            Form7.Hide()
            Form9.Hide()
            Form10.Hide()
            Form7.Show()
            Form7.StartPosition = FormStartPosition.Manual
            Form7.Location = Me.Location + New Point(285, 0)

            Dim path As String
            path = CurDir + "\picture\4_g05.png"
            If System.IO.File.Exists(path) Then
                Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
                Dim oldImg As Image = Form7.PictureBox1.Image
                Form7.PictureBox1.Image = System.Drawing.Bitmap.FromFile(path)
                If oldImg IsNot Nothing Then oldImg.Dispose()
                Using fs As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Bitmap.FromStream(fs)
                    Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
                End Using
            Else
                Form7.PictureBox1.Height = 0
            End If

            Form7.TextBox1.Text = msg4_g05
            kfrm = 4
            Scl7()
            Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
        End If

        ' Recorded unconditionally, as in the G4 handler.
        nvalue = NumericUpDown_G5.Value
    End Sub

    ''' <summary>
    ''' Same popup sequence as TextBox_G2, but for msg4_i01.
    ''' </summary>
    Private Sub TextBox_I1_doubleclick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TextBox_I1.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(285, 0)

        Dim path As String
        ' The path is the working directory itself, with no file name appended. File.Exists
        ' returns False for a directory, so this handler takes the else branch and shows msg4_i01
        ' with a zero-height picture.
        path = CurDir
        If System.IO.File.Exists(path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Bitmap.FromFile(path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Bitmap.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg4_i01
        kfrm = 4
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' Same popup sequence as TextBox_G2, using 4_i02.png and msg4_i02.
    ''' </summary>
    Private Sub TextBox_I2_doubleclick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TextBox_I2.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(285, 0)

        Dim path As String
        path = CurDir + "\picture\4_i02.png"
        If System.IO.File.Exists(path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Bitmap.FromFile(path)
            ' Whatever image is in Form7, from any handler, is released here once the new one
            ' replaces it.
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Bitmap.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg4_i02
        kfrm = 4
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' Same popup sequence as TextBox_G2, using 4_i03.png and msg4_i03.
    ''' </summary>
    Private Sub TextBox_I3_doubleclick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TextBox_I3.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(285, 0)

        Dim path As String
        path = CurDir + "\picture\4_i03.png"
        If System.IO.File.Exists(path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Bitmap.FromFile(path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Bitmap.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg4_i03
        kfrm = 4
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub ListBox_I4_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles ListBox_I4.SelectedIndexChanged
        ' A selection change in ListBox_I4 paints Run the same pink as ListBox_G3.
        Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    ''' <summary>
    ''' Same popup sequence as TextBox_G2, using 4_i05.png and msg4_i05.
    ''' </summary>
    Private Sub TextBox_I5_doubleclick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TextBox_I5.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(285, 0)

        Dim path As String
        path = CurDir + "\picture\4_i05.png"
        If System.IO.File.Exists(path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Bitmap.FromFile(path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Bitmap.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg4_i05
        kfrm = 4
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' Same popup sequence as TextBox_G2, using 4_i06.png and msg4_i06.
    ''' </summary>
    Private Sub TextBox_I6_doubleclick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TextBox_I6.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(285, 0)

        Dim path As String
        path = CurDir + "\picture\4_i06.png"
        If System.IO.File.Exists(path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Bitmap.FromFile(path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Bitmap.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg4_i06
        kfrm = 4
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' Same popup sequence as TextBox_G2, using 4_i07.png and msg4_i07.
    ''' </summary>
    Private Sub TextBox_I7_doubleclick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TextBox_I7.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(285, 0)

        Dim path As String
        path = CurDir + "\picture\4_i07.png"
        If System.IO.File.Exists(path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Bitmap.FromFile(path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Bitmap.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg4_i07
        kfrm = 4
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' Same popup sequence as TextBox_G2, using 4_i08.png and msg4_i08.
    ''' </summary>
    Private Sub TextBox_I8_doubleclick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TextBox_I8.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(285, 0)

        Dim path As String
        path = CurDir + "\picture\4_i08.png"
        If System.IO.File.Exists(path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Bitmap.FromFile(path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Bitmap.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg4_i08
        kfrm = 4
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' Same popup sequence as TextBox_G2, using 4_i09.png and msg4_i09.
    ''' </summary>
    Private Sub TextBox_I9_doubleclick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TextBox_I9.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(285, 0)

        Dim path As String
        path = CurDir + "\picture\4_i09.png"
        If System.IO.File.Exists(path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Bitmap.FromFile(path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Bitmap.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg4_i09
        kfrm = 4
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' TextBox_Ia maps to the file numbered 10, 4_i10.png, with msg4_i10.
    ''' </summary>
    Private Sub TextBox_Ia_doubleclick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TextBox_Ia.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(285, 0)

        Dim path As String
        path = CurDir + "\picture\4_i10.png"
        If System.IO.File.Exists(path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Bitmap.FromFile(path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Bitmap.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg4_i10
        kfrm = 4
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' TextBox_Ib maps to the file numbered 11, 4_i11.png, with msg4_i11.
    ''' </summary>
    Private Sub TextBox_Ib_doubleclick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TextBox_Ib.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(285, 0)

        Dim path As String
        path = CurDir + "\picture\4_i11.png"
        If System.IO.File.Exists(path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Bitmap.FromFile(path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Bitmap.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg4_i11
        kfrm = 4
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub ListBox_Ic_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles ListBox_Ic.SelectedIndexChanged
        ' A selection change in ListBox_Ic paints Run the same pink as the other list boxes.
        Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    ''' <summary>
    ''' Chooses the picture and message from the selected row: index 0 gives 4_g03.png with
    ''' msg4_g03, and index 1 gives 4_g03a.png with msg4_g03a.
    ''' </summary>
    Private Sub ListBox_G3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles ListBox_G3.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(285, 0)

        ' Starts with no file name. Any other index, such as -1 when nothing is selected, leaves
        ' the path unset: the existence check fails, the picture collapses to zero height, and
        ' TextBox1 keeps the text of the previous popup.
        Dim path As String = ""
        If ListBox_G3.SelectedIndex = 0 Then
            path = CurDir + "\picture\4_g03.png"
            Form7.TextBox1.Text = msg4_g03
        ElseIf ListBox_G3.SelectedIndex = 1 Then
            path = CurDir + "\picture\4_g03a.png"
            Form7.TextBox1.Text = msg4_g03a
        End If

        ' Set before the image is loaded rather than after, which still comes before the Scl7 call
        ' that follows.
        kfrm = 4
        If System.IO.File.Exists(path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Bitmap.FromFile(path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Bitmap.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        ' Scl7 runs after both text and picture are in place, and the form height is read from the
        ' box heights it leaves behind.
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' Maps rows 0 to 4 of ListBox_I4 to 4_i04.png and 4_i04a to 4_i04d.png, each with its matching
    ''' message.
    ''' </summary>
    Private Sub ListBox_I4_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles ListBox_I4.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(285, 0)

        ' An index outside 0 to 4, such as -1 or a sixth row, leaves the path empty. The picture
        ' then collapses and the earlier message stays in TextBox1.
        Dim path As String = ""
        If ListBox_I4.SelectedIndex = 0 Then
            path = CurDir + "\picture\4_i04.png"
            Form7.TextBox1.Text = msg4_i04
        ElseIf ListBox_I4.SelectedIndex = 1 Then
            path = CurDir + "\picture\4_i04a.png"
            Form7.TextBox1.Text = msg4_i04a
        ElseIf ListBox_I4.SelectedIndex = 2 Then
            path = CurDir + "\picture\4_i04b.png"
            Form7.TextBox1.Text = msg4_i04b
        ElseIf ListBox_I4.SelectedIndex = 3 Then
            path = CurDir + "\picture\4_i04c.png"
            Form7.TextBox1.Text = msg4_i04c
        ElseIf ListBox_I4.SelectedIndex = 4 Then
            path = CurDir + "\picture\4_i04d.png"
            Form7.TextBox1.Text = msg4_i04d
        End If

        ' The same kfrm value as every other popup on this form.
        kfrm = 4
        If System.IO.File.Exists(path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Bitmap.FromFile(path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Bitmap.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        ' As in the other handlers, Scl7 runs before Form7's height is summed from the text box,
        ' the picture box and the 42-pixel margin.
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub
End Class
