' Partial Form4 event handlers. They owner-draw three list boxes with white or peach-puff rows,
' store the last clicked NumericUpDown value in the shared nvalue, and tint the Run control pink
' (255,192,192) when an input changes. Double-clicking a ListBox_G6 row opens Form7 beside this
' form, fills its text box with one of four messages, and sizes Form7 to fit its text box and
' picture box.
Option Explicit On

Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The list box must use an owner-draw DrawMode for this to fire. Each row is painted white, or
    ''' peach puff when its Selected flag is set, and its item text is then drawn in black at the
    ''' row's top-left corner.
    ''' </summary>
    Private Sub ListBox_I4_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBox_I4.DrawItem
        e.DrawBackground()
        ' State is a bit field that can hold several flags at once, such as Selected plus Focus,
        ' so the Selected bit is masked out before comparing.
        If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
            e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        Else
            e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        End If

        ' The brush and font are created for each row and disposed by Using, so no GDI objects
        ' pile up across repaints.
        Using brush As New SolidBrush(Color.Black)
            Using font As New Font(e.Font, FontStyle.Regular)
                e.Graphics.DrawString(ListBox_I4.Items(e.Index), font, brush, e.Bounds.X, e.Bounds.Y)
            End Using
        End Using
        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' ListBox_Ic is painted the same way as ListBox_I4, reading its own items.
    ''' </summary>
    Private Sub ListBox_Ic_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBox_Ic.DrawItem
        e.DrawBackground()

        If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
            e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        Else
            e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        End If

        Using brush As New SolidBrush(Color.Black)
            Using font As New Font(e.Font, FontStyle.Regular)
                e.Graphics.DrawString(ListBox_Ic.Items(e.Index), font, brush, e.Bounds.X, e.Bounds.Y)
            End Using
        End Using

        e.DrawFocusRectangle()
    End Sub


    ''' <summary>
    ''' Each of the four spinner click handlers overwrites nvalue, so nvalue holds the value of
    ''' whichever spinner was clicked last.
    ''' </summary>
    Private Sub NumericUpDown_G4_Click(sender As Object, e As EventArgs) Handles NumericUpDown_G4.Click
        nvalue = NumericUpDown_G4.Value
    End Sub

    Private Sub NumericUpDown_G5_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_G5.ValueChanged
        ' Every change handler below sets this same pink back color on Run, marking that an input
        ' has changed.
        Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub NumericUpDown_G5_Click(sender As Object, e As EventArgs) Handles NumericUpDown_G5.Click
        nvalue = NumericUpDown_G5.Value
    End Sub

    Private Sub NumericUpDown_B1_Click(sender As Object, e As EventArgs) Handles NumericUpDown_B1.Click
        nvalue = NumericUpDown_B1.Value
    End Sub

    Private Sub NumericUpDown_G1_Click(sender As Object, e As EventArgs) Handles NumericUpDown_G1.Click
        nvalue = NumericUpDown_G1.Value
    End Sub

    Private Sub Label_G0_Click(sender As Object, e As EventArgs) Handles Label42.Click

    End Sub

    Private Sub TextBox_G2_TextChanged(sender As Object, e As EventArgs) Handles TextBox_G2.TextChanged
        ' Text of exactly "-" leaves Run's color untouched. Any other text, including an emptied
        ' box, turns Run pink.
        If TextBox_G2.Text <> "-" Then Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub TextBox_I2_TextChanged(sender As Object, e As EventArgs) Handles TextBox_I2.TextChanged
        If TextBox_I2.Text <> "-" Then Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub TextBox_I3_TextChanged(sender As Object, e As EventArgs) Handles TextBox_I3.TextChanged
        If TextBox_I3.Text <> "-" Then Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub TextBox_I7_TextChanged(sender As Object, e As EventArgs) Handles TextBox_I7.TextChanged
        If TextBox_I7.Text <> "-" Then Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub TextBox_I9_TextChanged(sender As Object, e As EventArgs) Handles TextBox_I9.TextChanged
        If TextBox_I9.Text <> "-" Then Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub TextBox_I6_TextChanged(sender As Object, e As EventArgs) Handles TextBox_I6.TextChanged
        If TextBox_I6.Text <> "-" Then Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub TextBox_I8_TextChanged(sender As Object, e As EventArgs) Handles TextBox_I8.TextChanged
        If TextBox_I8.Text <> "-" Then Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub TextBox_Ia_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Ia.TextChanged
        If TextBox_Ia.Text <> "-" Then Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub ListBox_G9_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox_G6.SelectedIndexChanged
        Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub ListBox_G6_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBox_G6.DrawItem
        e.DrawBackground()
        ' When ListBox_G6 is disabled, its text is drawn in gray and a selected row uses antique
        ' white instead of peach puff, so the disabled state stays visible.
        If ListBox_G6.Enabled = True Then
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If

            Using brush As New SolidBrush(Color.Black)
                Using font As New Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(ListBox_G6.Items(e.Index), font, brush, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        Else
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.AntiqueWhite, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If
            Using brush As New SolidBrush(Color.Gray)
                Using font As New Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(ListBox_G6.Items(e.Index), font, brush, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        End If

        e.DrawFocusRectangle()
    End Sub

    Private Sub ListBox_G6_DoubleClick(sender As Object, e As EventArgs) Handles ListBox_G6.DoubleClick

        ' Hiding Form7, Form9 and Form10 first leaves Form7 as the only one of the three on screen
        ' after Show.
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        ' Form7 is placed 305 pixels to the right of this form, level with its top edge. For a
        ' form at (100, 50), Form7 lands at (405, 50).
        Form7.Location = Me.Location + New Point(305, 0)

        Dim sfile As String = ""

        ' Each of the four rows maps to its own message. Any other index leaves Form7's text as it
        ' was.
        If ListBox_G6.SelectedIndex = 0 Then
            Form7.TextBox1.Text = msg4_g06
        ElseIf ListBox_G6.SelectedIndex = 1 Then
            Form7.TextBox1.Text = msg4_g07
        ElseIf ListBox_G6.SelectedIndex = 2 Then
            Form7.TextBox1.Text = msg4_g08
        ElseIf ListBox_G6.SelectedIndex = 3 Then
            Form7.TextBox1.Text = msg4_g09
        End If

        kfrm = 4

        ' The picture is loaded only when the file exists. Otherwise the picture box collapses to
        ' zero height.
        If System.IO.File.Exists(sfile) = True Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(sfile)
            ' The previous image is disposed only after the new one is assigned, so the PictureBox
            ' never refers to a disposed image.
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(sfile, System.IO.FileMode.Open, System.IO.FileAccess.Read), imageFile As Image = Image.FromStream(fs)
                ' The height keeps the image's aspect ratio at the box's width. A 300-wide box
                ' showing an 800x600 image gets 300*600/800 = 225.
                Form7.PictureBox1.Height = Form7.PictureBox1.Width * imageFile.Height / imageFile.Width
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Scl7()
        ' Form7's height is the text box height plus the picture height plus 42 pixels. With a
        ' 100-high text box and the 225 picture above, it becomes 367. Scl7 runs first, so any
        ' change it makes to these heights is included.
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

    End Sub
End Class
