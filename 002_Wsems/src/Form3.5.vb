' Reacts to edits and help requests on this part of Form3. Editing any of the listed text boxes
' (unless the text is exactly "-") or changing the ListBox_G6 selection tints the Run button pink
' (255, 192, 192). Double-clicking Label_1, Label_2 or a ListBox_G6 item hides Form7, Form9 and
' Form10, then reopens Form7 beside this form with a help message and, when an image file exists,
' that image scaled to the picture box width. In each of those handlers kfrm is set to 3 before
' Scl7 is called, and Form7's height is set last from the text box and picture heights. Clicking a
' NumericUpDown copies its current value into nvalue.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Private Sub TextBox_I5a_TextChanged(sender As Object, e As EventArgs) Handles TextBox_I5a.TextChanged
        ' The test is an exact match: only the single text "-" leaves the button color alone,
        ' while any other text, including empty, tints it.
        If TextBox_I5a.Text <> "-" Then Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub Label_1_Click(sender As Object, e As EventArgs) Handles Label_1.Click
    End Sub

    Private Sub Label_1_DoubleClick(sender As Object, e As EventArgs) Handles Label_1.DoubleClick
        ' All three popups are hidden first, so only Form7 is left visible once it is shown again
        ' with new content.
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        ' Places Form7 277 pixels to the right of this form's top-left corner, at the same top.
        Form7.Location = (Me.Location + New Drawing.Point(277, 0))
        Dim strFilePath As String
        ' CurDir is the current working directory, so the picture is found only while that
        ' directory holds the picture folder; otherwise the box collapses to zero height.
        strFilePath = CurDir + "\picture\" + "3_i09.png"
        Dim SizeP As Double = 0
        If System.IO.File.Exists(strFilePath) = True Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            ' The old image is kept aside and disposed only after the new one is assigned, so the
            ' PictureBox never shows a disposed image.
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Drawing.Image.FromFile(strFilePath)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            ' A second copy of the file is opened through a read-only stream just to read its
            ' pixel size, and both are disposed at End Using.
            Using fs As New System.IO.FileStream(strFilePath, System.IO.FileMode.Open, System.IO.FileAccess.Read), im As Drawing.Image = Drawing.Image.FromStream(fs)
                ' Keeps the aspect ratio at the box width, e.g. width 250 and an 800x600 image
                ' give 250*600/800 = 187.5, which CInt rounds to 188.
                SizeP = Form7.PictureBox1.Width * im.Height / im.Width
                Form7.PictureBox1.Height = CInt(SizeP)
            End Using
        Else
            ' Without a picture the box takes no height, so Form7 shows only the text.
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg3_10
        ' kfrm is assigned before Scl7 is called, so that call sees the value 3.
        kfrm = 3
        Scl7()
        ' Uses the heights as they stand after Scl7, plus 42 pixels on top of the text and
        ' picture.
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub
    Private Sub Label_2_Click(sender As Object, e As EventArgs) Handles Label_2.Click
    End Sub

    ''' <summary>
    ''' Same steps as Label_1_DoubleClick, but with picture 3_i10.png and text msg3_11.
    ''' </summary>
    Private Sub Label_2_DoubleClick(sender As Object, e As EventArgs) Handles Label_2.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = (Me.Location + New Drawing.Point(277, 0))
        Dim strFilePath As String
        strFilePath = CurDir + "\picture\" + "3_i10.png"
        Dim SizeP As Double = 0
        If System.IO.File.Exists(strFilePath) = True Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Drawing.Image.FromFile(strFilePath)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(strFilePath, System.IO.FileMode.Open, System.IO.FileAccess.Read), im As Drawing.Image = Drawing.Image.FromStream(fs)
                SizeP = Form7.PictureBox1.Width * im.Height / im.Width
                Form7.PictureBox1.Height = CInt(SizeP)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg3_11
        kfrm = 3
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub NumericUpDown_B1_Click(sender As Object, e As EventArgs) Handles NumericUpDown_B1.Click
        ' nvalue is updated only on a click, not when the value changes by typing.
        nvalue = NumericUpDown_B1.Value
    End Sub

    Private Sub NumericUpDown_G5_Click(sender As Object, e As EventArgs) Handles NumericUpDown_G5.Click
        nvalue = NumericUpDown_G5.Value
    End Sub

    Private Sub Form3_DockChanged(sender As Object, e As EventArgs) Handles Me.DockChanged
    End Sub

    Private Sub TextBox_G1_TextChanged(sender As Object, e As EventArgs) Handles TextBox_G1.TextChanged
        If TextBox_G1.Text <> "-" Then Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub TextBox_G2_TextChanged(sender As Object, e As EventArgs) Handles TextBox_G2.TextChanged
        If TextBox_G2.Text <> "-" Then Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub TextBox_G3_TextChanged(sender As Object, e As EventArgs) Handles TextBox_G3.TextChanged
        If TextBox_G3.Text <> "-" Then Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub TextBox_I3_TextChanged(sender As Object, e As EventArgs) Handles TextBox_I3.TextChanged
        If TextBox_I3.Text <> "-" Then Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub TextBox_I4_TextChanged(sender As Object, e As EventArgs) Handles TextBox_I4.TextChanged
        If TextBox_I4.Text <> "-" Then Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub TextBox_I7_TextChanged(sender As Object, e As EventArgs) Handles TextBox_I7.TextChanged
        If TextBox_I7.Text <> "-" Then Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub TextBox_I8_TextChanged(sender As Object, e As EventArgs) Handles TextBox_I8.TextChanged
        If TextBox_I8.Text <> "-" Then Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub ListBox_G6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox_G6.SelectedIndexChanged
        ' Fires on every selection change, including ones made by code, so those also tint Run.
        Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub ListBox_G6_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles ListBox_G6.DrawItem
        e.DrawBackground()
        'Создаем маленький прямоугольник цветом фона задевая область текста
        If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
            e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        Else
            e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        End If
        Using myBrush As New SolidBrush(System.Drawing.Color.Black)
            ' The font is copied from e.Font in Regular style, and both it and the brush are
            ' disposed after each item is drawn.
            Using myFont As New System.Drawing.Font(e.Font, FontStyle.Regular)
                e.Graphics.DrawString(ListBox_G6.Items(e.Index), myFont, myBrush, e.Bounds.X, e.Bounds.Y)
            End Using
        End Using
        e.DrawFocusRectangle()
    End Sub

    Private Sub ListBox_G6_DoubleClick(sender As Object, e As EventArgs) Handles ListBox_G6.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        ' This popup is offset 305 pixels rather than 277.
        Form7.Location = (Me.Location + New Drawing.Point(305, 0))
        ' No branch below assigns a path; only the text depends on the selected index.
        Dim strFilePath As String = ""
        ' Indexes 0 to 3 map to msg3_g06 through msg3_g09; any other index leaves Form7's previous
        ' text in place.
        If ListBox_G6.SelectedIndex = 0 Then
            Form7.TextBox1.Text = msg3_g06
        ElseIf ListBox_G6.SelectedIndex = 1 Then
            Form7.TextBox1.Text = msg3_g07
        ElseIf ListBox_G6.SelectedIndex = 2 Then
            Form7.TextBox1.Text = msg3_g08
        ElseIf ListBox_G6.SelectedIndex = 3 Then
            Form7.TextBox1.Text = msg3_g09
        End If
        Dim SizeP As Double = 0
        kfrm = 3
        If System.IO.File.Exists(strFilePath) = True Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Drawing.Image.FromFile(strFilePath)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New System.IO.FileStream(strFilePath, System.IO.FileMode.Open, System.IO.FileAccess.Read), im As Drawing.Image = Drawing.Image.FromStream(fs)
                SizeP = Form7.PictureBox1.Width * im.Height / im.Width
                Form7.PictureBox1.Height = CInt(SizeP)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub
End Class
