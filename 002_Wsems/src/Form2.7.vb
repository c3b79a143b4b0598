' Event handlers for Form2 that open Form7 as a side panel showing a picture and a text message
' when a list, label or spinner is double-clicked. They also recolor the Run control when inputs
' change and owner-draw several list boxes. The shared field nvalue links each spinner's Click
' handler to its DoubleClick handler: a double-click shows the panel only when the value still
' matches the one stored at click time. Each panel opening hides Form7, Form9 and Form10, shows
' Form7, loads the picture, sets the text, sets kfrm to 2, calls Scl7, and then sizes Form7 to
' fit.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Timers
Imports System.Drawing


Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hiding Form7, Form9 and Form10 first means only one of them is visible afterward; Form7 is
    ''' then shown again. Its location is set after Show, which moves it to 305 pixels right of this
    ''' form's top-left corner at the same height.
    ''' </summary>
    Private Sub ListBox_L6_DoubleClick(sender As Object, e As EventArgs) Handles ListBox_L6.DoubleClick

        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Location + New Point(305, 0)

        ' The picture is looked up under a "picture" folder of the current directory. If the file
        ' is missing, the picture box is given zero height, and the form is sized to the text
        ' alone.
        Dim path As String = CurDir + "\picture\" + "2_e09a" + ".png"
        If File.Exists(path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            ' The previous image is kept in a variable and disposed only after the new one is
            ' assigned, so the picture box never holds a disposed image.
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            ' A second copy is decoded from its own stream only to read its pixel size, and both
            ' are released when the Using block ends. Height keeps the image's aspect ratio at the
            ' box's current width: for a 300-wide box and a 600x400 image, 300*400/600 gives 200.
            Using fs As New FileStream(path, FileMode.Open, FileAccess.Read), bmp As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * bmp.Height / bmp.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        ' kfrm is set to 2 before Scl7 runs. The final height is computed after Scl7, so it uses
        ' whatever TextBox1 height that call leaves.
        Form7.TextBox1.Text = msg2_e09a
        kfrm = 2
        Scl7()

        ' The form height is the sum of the text box height, the picture height and a fixed 42.
        ' For example, a 120-high text box and a 200-high picture give 362.
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

    End Sub
    ''' <summary>
    ''' Changing the selection tints the Run control light pink (255,192,192). Nothing in these
    ''' handlers sets the color back.
    ''' </summary>
    Private Sub ListBox_L7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox_L7.SelectedIndexChanged

        Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub

    ''' <summary>
    ''' Same steps as the L6 double-click, using the "2_e09b" picture and the msg2_e09b text.
    ''' </summary>
    Private Sub ListBox_L7_DoubleClick(sender As Object, e As EventArgs) Handles ListBox_L7.DoubleClick

        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Location + New Point(305, 0)

        Dim path As String = CurDir + "\picture\" + "2_e09b" + ".png"
        If File.Exists(path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New FileStream(path, FileMode.Open, FileAccess.Read), bmp As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * bmp.Height / bmp.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg2_e09b
        kfrm = 2
        Scl7()

        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

    End Sub

    ''' <summary>
    ''' Any change to this spinner's value recolors Run, including changes made by the spin arrows.
    ''' </summary>
    Private Sub NumericUpDown_G8_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_G8.ValueChanged

        Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub

    ''' <summary>
    ''' The panel opens only if the value equals nvalue, the value stored by an earlier handler. For
    ''' example, if nvalue is 5 and the arrows moved the spinner to 6 during the clicks, nothing is
    ''' shown. No Click handler here sets nvalue from this spinner, so the comparison uses whatever
    ''' value another handler stored last.
    ''' </summary>
    Private Sub NumericUpDown_G8_DoubleClick(sender As Object, e As EventArgs) Handles NumericUpDown_G8.DoubleClick

        If NumericUpDown_G8.Value = nvalue Then

            Form7.Hide()
            Form9.Hide()
            Form10.Hide()
            Form7.Show()
            Form7.StartPosition = FormStartPosition.Manual
            Form7.Location = Location + New Point(305, 0)

            Dim path As String
            path = CurDir + "\picture\" + "4_g04" + ".png"
            ' Unlike the other openers, this one sets the text and kfrm before the picture is
            ' loaded. Scl7 still runs after both, so the final sizing uses both the picture and
            ' the text.
            Form7.TextBox1.Text = msg2_g09
            kfrm = 2
            If File.Exists(path) Then
                Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
                Dim oldImg As Image = Form7.PictureBox1.Image
                Form7.PictureBox1.Image = Image.FromFile(path)
                If oldImg IsNot Nothing Then oldImg.Dispose()
                Using fs As New FileStream(path, FileMode.Open, FileAccess.Read), bmp As Image = Image.FromStream(fs)
                    Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * bmp.Height / bmp.Width)
                End Using
            Else
                Form7.PictureBox1.Height = 0
            End If

            Scl7()

            Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

        End If

        ' nvalue is always updated, even when the panel did not open. A second double-click at an
        ' unchanged value then matches and opens it.
        nvalue = CInt(NumericUpDown_G8.Value)

    End Sub
    ''' <summary>
    ''' Value edits on G3, Ib and Ic recolor Run the same way as G8.
    ''' </summary>
    Private Sub NumericUpDown_G3_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_G3.ValueChanged

        Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub
    Private Sub NumericUpDown_Ib_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Ib.ValueChanged

        Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub

    Private Sub NumericUpDown_Ic_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Ic.ValueChanged

        Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub
    ''' <summary>
    ''' A text of exactly "-" leaves Run's color unchanged. Any other text, including an empty box,
    ''' recolors it.
    ''' </summary>
    Private Sub TextBox_I9_TextChanged(sender As Object, e As EventArgs) Handles TextBox_I9.TextChanged

        If (TextBox_I9.Text = "-") Then
            ''do nothing
        Else
            Run.BackColor = Color.FromArgb(255, 192, 192)
        End If

    End Sub

    ''' <summary>
    ''' Same value-match test as G8: the panel opens only if the value equals nvalue, which the Ib
    ''' Click handler stored. It then shows the "2_i11" picture with the msg2_i11 text.
    ''' </summary>
    Private Sub NumericUpDown_Ib_DoubleClick(sender As Object, e As EventArgs) Handles NumericUpDown_Ib.DoubleClick

        If NumericUpDown_Ib.Value = nvalue Then
            Form7.Hide()
            Form9.Hide()
            Form10.Hide()
            Form7.Show()
            Form7.StartPosition = FormStartPosition.Manual
            Form7.Location = Location + New Point(305, 0)

            Dim path As String
            path = CurDir + "\picture\" + "2_i11" + ".png"
            If File.Exists(path) Then
                Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
                Dim oldImg As Image = Form7.PictureBox1.Image
                Form7.PictureBox1.Image = Image.FromFile(path)
                If oldImg IsNot Nothing Then oldImg.Dispose()
                Using fs As New FileStream(path, FileMode.Open, FileAccess.Read), bmp As Image = Image.FromStream(fs)
                    Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * bmp.Height / bmp.Width)
                End Using
            Else
                Form7.PictureBox1.Height = 0
            End If

            Form7.TextBox1.Text = msg2_i11
            kfrm = 2
            Scl7()

            Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
        End If

        ' Storing the current value lets a following double-click at the same value open the
        ' panel.
        nvalue = CInt(NumericUpDown_Ib.Value)

    End Sub
    ''' <summary>
    ''' Same pattern for Ic, with the "2_i12" picture and the msg2_i12 text. nvalue is refreshed
    ''' from Ic at the end whether or not the panel opened.
    ''' </summary>
    Private Sub NumericUpDown_Ic_DoubleClick(sender As Object, e As EventArgs) Handles NumericUpDown_Ic.DoubleClick

        If NumericUpDown_Ic.Value = nvalue Then
            Form7.Hide()
            Form9.Hide()
            Form10.Hide()
            Form7.Show()
            Form7.StartPosition = FormStartPosition.Manual
            Form7.Location = Location + New Point(305, 0)

            Dim path As String
            path = CurDir + "\picture\" + "2_i12" + ".png"
            If File.Exists(path) Then
                Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
                Dim oldImg As Image = Form7.PictureBox1.Image
                Form7.PictureBox1.Image = Image.FromFile(path)
                If oldImg IsNot Nothing Then oldImg.Dispose()
                Using fs As New FileStream(path, FileMode.Open, FileAccess.Read), bmp As Image = Image.FromStream(fs)
                    Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * bmp.Height / bmp.Width)
                End Using
            Else
                Form7.PictureBox1.Height = 0
            End If

            Form7.TextBox1.Text = msg2_i12
            kfrm = 2
            Scl7()

            Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
        End If

        nvalue = CInt(NumericUpDown_Ic.Value)

    End Sub

    ''' <summary>
    ''' Owner-draw handler: unselected rows are filled white, and selected rows are filled
    ''' PeachPuff. The standard background is drawn first and then covered by this fill.
    ''' </summary>
    Private Sub ListBox2_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBox2.DrawItem
        e.DrawBackground()

        If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
            e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        Else
            e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        End If

        ' The item text is drawn in black at the row's top-left corner. It uses a regular-style
        ' font built from the list's font, which is created and disposed on each paint, so bold or
        ' italic settings on the list are not used for the items.
        Using sb As New SolidBrush(Color.Black)
            Using f As New Font(e.Font, FontStyle.Regular)
                e.Graphics.DrawString(CStr(ListBox2.Items(e.Index)), f, sb, e.Bounds.X, e.Bounds.Y)
            End Using
        End Using

        ' The focus rectangle is drawn last so it sits on top of the fill and the text.
        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' Same white and PeachPuff drawing as ListBox2, applied to ListBox_G1.
    ''' </summary>
    Private Sub ListBox_G1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBox_G1.DrawItem
        e.DrawBackground()

        If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
            e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        Else
            e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        End If

        Using sb As New SolidBrush(Color.Black)
            Using f As New Font(e.Font, FontStyle.Regular)
                e.Graphics.DrawString(CStr(ListBox_G1.Items(e.Index)), f, sb, e.Bounds.X, e.Bounds.Y)
            End Using
        End Using

        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' Same white and PeachPuff drawing, applied to ListBox_G4.
    ''' </summary>
    Private Sub ListBox_G4_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBox_G4.DrawItem
        e.DrawBackground()

        If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
            e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        Else
            e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        End If

        Using sb As New SolidBrush(Color.Black)
            Using f As New Font(e.Font, FontStyle.Regular)
                e.Graphics.DrawString(CStr(ListBox_G4.Items(e.Index)), f, sb, e.Bounds.X, e.Bounds.Y)
            End Using
        End Using

        e.DrawFocusRectangle()

    End Sub

    ''' <summary>
    ''' Same white and PeachPuff drawing, applied to ListBox_G5.
    ''' </summary>
    Private Sub ListBox_G5_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBox_G5.DrawItem
        e.DrawBackground()

        If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
            e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        Else
            e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        End If

        Using sb As New SolidBrush(Color.Black)
            Using f As New Font(e.Font, FontStyle.Regular)
                e.Graphics.DrawString(CStr(ListBox_G5.Items(e.Index)), f, sb, e.Bounds.X, e.Bounds.Y)
            End Using
        End Using

        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' Same white and PeachPuff drawing, applied to ListBox_G7.
    ''' </summary>
    Private Sub ListBox_G7_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBox_G7.DrawItem
        e.DrawBackground()

        If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
            e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        Else
            e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        End If

        Using sb As New SolidBrush(Color.Black)
            Using f As New Font(e.Font, FontStyle.Regular)
                e.Graphics.DrawString(CStr(ListBox_G7.Items(e.Index)), f, sb, e.Bounds.X, e.Bounds.Y)
            End Using
        End Using

        e.DrawFocusRectangle()
    End Sub
    ''' <summary>
    ''' Same white and PeachPuff drawing, applied to ListBox_L1.
    ''' </summary>
    Private Sub ListBox_L1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBox_L1.DrawItem
        e.DrawBackground()

        If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
            e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        Else
            e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        End If

        Using sb As New SolidBrush(Color.Black)
            Using f As New Font(e.Font, FontStyle.Regular)
                e.Graphics.DrawString(CStr(ListBox_L1.Items(e.Index)), f, sb, e.Bounds.X, e.Bounds.Y)
            End Using
        End Using

        e.DrawFocusRectangle()
    End Sub
    ''' <summary>
    ''' Same white and PeachPuff drawing, applied to ListBox_L3.
    ''' </summary>
    Private Sub ListBox_L3_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBox_L3.DrawItem
        e.DrawBackground()

        If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
            e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        Else
            e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        End If

        Using sb As New SolidBrush(Color.Black)
            Using f As New Font(e.Font, FontStyle.Regular)
                e.Graphics.DrawString(CStr(ListBox_L3.Items(e.Index)), f, sb, e.Bounds.X, e.Bounds.Y)
            End Using
        End Using

        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' Same white and PeachPuff drawing, applied to ListBox_L4.
    ''' </summary>
    Private Sub ListBox_L4_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBox_L4.DrawItem
        e.DrawBackground()

        If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
            e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        Else
            e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        End If

        Using sb As New SolidBrush(Color.Black)
            Using f As New Font(e.Font, FontStyle.Regular)
                e.Graphics.DrawString(CStr(ListBox_L4.Items(e.Index)), f, sb, e.Bounds.X, e.Bounds.Y)
            End Using
        End Using

        e.DrawFocusRectangle()

    End Sub

    ''' <summary>
    ''' This list is drawn two ways, depending on whether the control is enabled.
    ''' </summary>
    Private Sub ListBox_L6_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBox_L6.DrawItem
        e.DrawBackground()

        ' When enabled, rows use the same white and PeachPuff fills with black text as the other
        ' lists.
        If ListBox_L6.Enabled Then

            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If

            Using sb As New SolidBrush(Color.Black)
                Using f As New Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(CStr(ListBox_L6.Items(e.Index)), f, sb, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        Else

            ' When disabled, selected rows are filled AntiqueWhite instead of PeachPuff, and the
            ' text is gray, so the selection still shows but looks inactive.
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.AntiqueWhite, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If

            Using sb As New SolidBrush(Color.Gray)
                Using f As New Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(CStr(ListBox_L6.Items(e.Index)), f, sb, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        End If

        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' Same enabled and disabled drawing as ListBox_L6, applied to ListBox_L7.
    ''' </summary>
    Private Sub ListBox_L7_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBox_L7.DrawItem
        e.DrawBackground()

        If ListBox_L7.Enabled Then

            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If

            Using sb As New SolidBrush(Color.Black)
                Using f As New Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(CStr(ListBox_L7.Items(e.Index)), f, sb, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        Else

            ' In the disabled state, the AntiqueWhite fill and gray text replace the PeachPuff
            ' fill and black text.
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.AntiqueWhite, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If

            Using sb As New SolidBrush(Color.Gray)
                Using f As New Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(CStr(ListBox_L7.Items(e.Index)), f, sb, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using

        End If

        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' A single click on the label does nothing; only the double-click below opens the panel.
    ''' </summary>
    Private Sub Label_L6_Click(sender As Object, e As EventArgs) Handles Label_L6.Click

    End Sub

    ''' <summary>
    ''' This label opens the same panel as a double-click on ListBox_L6, with the same "2_e09a"
    ''' picture and msg2_e09a text.
    ''' </summary>
    Private Sub Label_L6_DoubleClick(sender As Object, e As EventArgs) Handles Label_L6.DoubleClick

        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Location + New Point(305, 0)

        Dim path As String = CurDir + "\picture\" + "2_e09a" + ".png"
        If File.Exists(path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(path)
            ' Disposing the old image after the new one is assigned frees the bitmap that Form7
            ' showed before.
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New FileStream(path, FileMode.Open, FileAccess.Read), bmp As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * bmp.Height / bmp.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg2_e09a
        kfrm = 2
        Scl7()

        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

    End Sub

    ''' <summary>
    ''' A single click on this label does nothing; only the double-click opens the panel.
    ''' </summary>
    Private Sub Label_L7_Click(sender As Object, e As EventArgs) Handles Label_L7.Click

    End Sub

    ''' <summary>
    ''' This label opens the same panel as a double-click on ListBox_L7, with the "2_e09b" picture
    ''' and msg2_e09b text.
    ''' </summary>
    Private Sub Label_L7_DoubleClick(sender As Object, e As EventArgs) Handles Label_L7.DoubleClick

        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Location + New Point(305, 0)

        Dim path As String = CurDir + "\picture\" + "2_e09b" + ".png"
        If File.Exists(path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New FileStream(path, FileMode.Open, FileAccess.Read), bmp As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * bmp.Height / bmp.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg2_e09b
        kfrm = 2
        Scl7()

        ' As in the other openers, the form is sized after Scl7, from the text box height, the
        ' picture height and 42.
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

    End Sub

    ''' <summary>
    ''' Each spinner Click stores the spinner's current value in the shared nvalue. The same field
    ''' is compared by the DoubleClick handlers, so the last spinner clicked sets the reference
    ''' value.
    ''' </summary>
    Private Sub NumericUpDown_G2_Click(sender As Object, e As EventArgs) Handles NumericUpDown_G2.Click

        nvalue = CInt(NumericUpDown_G2.Value)

    End Sub

    ''' <summary>
    ''' G3 has no DoubleClick handler here, but its click still overwrites nvalue.
    ''' </summary>
    Private Sub NumericUpDown_G3_Click(sender As Object, e As EventArgs) Handles NumericUpDown_G3.Click

        nvalue = CInt(NumericUpDown_G3.Value)

    End Sub

    ''' <summary>
    ''' B1's click also overwrites the shared nvalue.
    ''' </summary>
    Private Sub NumericUpDown_B1_Click(sender As Object, e As EventArgs) Handles NumericUpDown_B1.Click

        nvalue = CInt(NumericUpDown_B1.Value)

    End Sub

    ''' <summary>
    ''' The value stored here is what NumericUpDown_Ib_DoubleClick compares against.
    ''' </summary>
    Private Sub NumericUpDown_Ib_Click(sender As Object, e As EventArgs) Handles NumericUpDown_Ib.Click

        nvalue = CInt(NumericUpDown_Ib.Value)

    End Sub

    ''' <summary>
    ''' The value stored here is what NumericUpDown_Ic_DoubleClick compares against.
    ''' </summary>
    Private Sub NumericUpDown_Ic_Click(sender As Object, e As EventArgs) Handles NumericUpDown_Ic.Click

        nvalue = CInt(NumericUpDown_Ic.Value)

    End Sub

    ''' <summary>
    ''' SC1's click overwrites nvalue too. CInt rounds any fractional spinner value to the nearest
    ''' whole number before it is stored.
    ''' </summary>
    Private Sub NumericUpDown_SC1_Click(sender As Object, e As EventArgs) Handles NumericUpDown_SC1.Click

        nvalue = CInt(NumericUpDown_SC1.Value)

    End Sub

End Class
