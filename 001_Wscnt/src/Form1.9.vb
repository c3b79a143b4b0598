' Event handlers and helpers on Form1 for the three data sets a, b and c; a set counts as selected
' when its label's BackColor is (255,192,192). Setup checks the selected set's file, then records
' the form's settings as wscnt.pth in the same folder through Wpth. Setup1 turns the size
' percentage and axis scales into the extents dx, dy, wx, wy and the grid spacings deltax and
' deltay. Button8a and Button8b step the counter ncnt back or forward by NumericUpDown3, then
' rerun Calc or the draw button. The picture box mouse handlers share Xstart and Ystart and write
' a dragged selection rectangle into TextBoxP1 to TextBoxP4.
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic
Imports System.Text
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps bar b off bar a's value: if they match, b moves one below a, or one above when a sits
    ''' at b's Minimum (a = 5 gives b = 4; a = 0 with Minimum 0 gives b = 1). Assigning Value raises
    ''' ValueChanged again, and on that pass the values differ, so only the text box is updated.
    ''' </summary>
    Private Sub HScrollBar1b_ValueChanged(sender As Object, e As EventArgs) Handles HScrollBar1b.ValueChanged
        If (HScrollBar1b.Value = HScrollBar1a.Value) Then HScrollBar1b.Value = If(HScrollBar1a.Value > HScrollBar1b.Minimum, HScrollBar1a.Value - 1, HScrollBar1a.Value + 1)
        TextBox1_b.Text = HScrollBar1b.Value
    End Sub

    ''' <summary>
    ''' Bar a is pushed to one above b whenever they match. The assignment re-enters this handler
    ''' once, with the values now different.
    ''' </summary>
    Private Sub HScrollBar1a_ValueChanged(sender As Object, e As EventArgs) Handles HScrollBar1a.ValueChanged
        If (HScrollBar1a.Value = HScrollBar1b.Value) Then HScrollBar1a.Value = HScrollBar1b.Value + 1
        TextBox1_a.Text = HScrollBar1a.Value
    End Sub

    ''' <summary>
    ''' Must run before Wpth and before a step recalculates, because it resolves which set is
    ''' selected and whether its file exists.
    ''' </summary>
    Private Sub Setup()
        ' path and path1 start empty on every call, so a set without a file gets msg_c3 below.
        path = ""
        path1 = ""
        ' A set with no side file name cannot keep either of its side-file options checked, so
        ' both are cleared before the paths are resolved.
        If (TextBox6a.Text = "") Then
            CheckBox5a.Checked = False
            CheckBox6a.Checked = False
        End If

        If (TextBox6b.Text = "") Then
            CheckBox5b.Checked = False
            CheckBox6b.Checked = False
        End If

        If (TextBox6c.Text = "") Then
            CheckBox5c.Checked = False
            CheckBox6c.Checked = False
        End If

        ' The three checks are independent Ifs, so if more than one label carries the selection
        ' colour, the last matching set (c over b over a) supplies path and path1.
        If Label1a.BackColor = Color.FromArgb(255, 192, 192) And TextBox1a.Text <> "" Then
            path = TextBox1a.Text
            If Not File.Exists(path) Then path = ""
            ' path1 is taken only when the set's CheckBox6 is ticked. Otherwise it stays empty,
            ' File.Exists returns False for it, and it remains empty.
            If CheckBox6a.Checked And TextBox6a.Text <> "" Then path1 = TextBox6a.Text
            If Not File.Exists(path1) Then path1 = ""
        End If

        If Label1b.BackColor = Color.FromArgb(255, 192, 192) And TextBox1b.Text <> "" Then
            path = TextBox1b.Text
            If Not File.Exists(path) Then path = ""
            If CheckBox6b.Checked And TextBox6b.Text <> "" Then path1 = TextBox6b.Text
            If Not File.Exists(path1) Then path1 = ""
        End If

        If Label1c.BackColor = Color.FromArgb(255, 192, 192) And TextBox1c.Text <> "" Then
            path = TextBox1c.Text
            If Not File.Exists(path) Then path = ""
            If CheckBox6c.Checked And TextBox6c.Text <> "" Then path1 = TextBox6c.Text
            If Not File.Exists(path1) Then path1 = ""
        End If

        ' All file name boxes are set back to white whether or not a file is found.
        TextBox1a.BackColor = Color.FromName("White")
        TextBox1b.BackColor = Color.FromName("White")
        TextBox1c.BackColor = Color.FromName("White")
        TextBox6a.BackColor = Color.FromName("White")
        TextBox6b.BackColor = Color.FromName("white")
        TextBox6c.BackColor = Color.FromName("white")

        ' A missing or empty path stops here with a warning and re-enables the buttons, so callers
        ' continue with ppath never computed and no settings written.
        If Not File.Exists(path) Then
            MessageBox.Show(msg_c3, "Caution", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            EnableAllButtons()
            Exit Sub
        End If

        Dim i As Integer = Len(path)
        Dim ppath As String = Nothing

        ' Scans backwards from the next-to-last character for the last "\" or separator and puts
        ' wscnt.pth in that folder. For C:\d\r.dat (length 10) the backslash is at position 5,
        ' found at k = 5, giving C:\d\wscnt.pth.
        For k = 1 To i - 1
            If Mid(path, i - k, 1) = "\" Or Mid(path, i - k, 1) = IO.Path.DirectorySeparatorChar Then
                ppath = Mid(path, 1, i - k - 1) + "\" + "wscnt.pth"
                Exit For
            End If
        Next

        ' ppath stays Nothing if the loop finds no separator in path.
        If path <> "" Then Wpth(ppath)
    End Sub

    ''' <summary>
    ''' Derives drawing extents from the text boxes; every CDbl here needs numeric text in
    ''' TextBox_wx, TextBox_wy, TextBox_ax, TextBox_ay and the selected set's dx and dy boxes.
    ''' </summary>
    Private Sub Setup1()
        sz = CDbl(NumericUpDown1.Value) / 100

        If CheckBox1g.Checked = False Then

            If (Label1a.BackColor = Color.FromArgb(255, 192, 192)) Then
                ' TextBox_1 gets a scale of 600 times the size fraction over the larger of wx and
                ' wy. For example, NumericUpDown1 = 100 and wx = 7, wy = 3 give 600 / 7 = 85.714,
                ' shown as "85.7". The rounded text, not the exact quotient, is read back as the
                ' multiplier below.
                TextBox_1.Text = Format(sz * 600 / Math.Max(CDbl(TextBox_wx.Text), CDbl(TextBox_wy.Text)), "#.0")
                dx = CDbl(TextBox_dxa.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                dy = CDbl(TextBox_dya.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
            ElseIf (Label1b.BackColor = Color.FromArgb(255, 192, 192)) Then
                TextBox_1.Text = Format(sz * 600 / Math.Max(CDbl(TextBox_wx.Text), CDbl(TextBox_wy.Text)), "#.0")
                dx = CDbl(TextBox_dxb.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                dy = CDbl(TextBox_dyb.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
            ElseIf (Label1c.BackColor = Color.FromArgb(255, 192, 192)) Then
                TextBox_1.Text = Format(sz * 600 / Math.Max(CDbl(TextBox_wx.Text), CDbl(TextBox_wy.Text)), "#.0")
                dx = CDbl(TextBox_dxc.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                dy = CDbl(TextBox_dyc.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
            End If

            ' If no label carries the selection colour, dx and dy keep their previous values while
            ' wx and wy are still recomputed from the current TextBox_1.
            wx = CDbl(TextBox_wx.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
            wy = CDbl(TextBox_wy.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
        Else

            ' With CheckBox1g ticked, the axes are swapped: dy is built from the set's x-direction
            ' box with the x scale, and dx from the y-direction box with the y scale.
            If (Label1a.BackColor = Color.FromArgb(255, 192, 192)) Then
                TextBox_1.Text = Format(sz * 600 / Math.Max(CDbl(TextBox_wx.Text), CDbl(TextBox_wy.Text)), "#.0")
                dy = CDbl(TextBox_dxa.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                dx = CDbl(TextBox_dya.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
            ElseIf (Label1b.BackColor = Color.FromArgb(255, 192, 192)) Then
                TextBox_1.Text = Format(sz * 600 / Math.Max(CDbl(TextBox_wx.Text), CDbl(TextBox_wy.Text)), "#.0")
                dy = CDbl(TextBox_dxb.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                dx = CDbl(TextBox_dyb.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
            ElseIf (Label1c.BackColor = Color.FromArgb(255, 192, 192)) Then
                TextBox_1.Text = Format(sz * 600 / Math.Max(CDbl(TextBox_wx.Text), CDbl(TextBox_wy.Text)), "#.0")
                dy = CDbl(TextBox_dxc.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                dx = CDbl(TextBox_dyc.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
            End If

            ' The extents swap their scale factors the same way, so wx pairs with TextBox_ay and
            ' wy with TextBox_ax.
            wx = CDbl(TextBox_wx.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
            wy = CDbl(TextBox_wy.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
        End If

        ' Spacing between nx points spread over wx. For example, wx = 600 and nx = 61 give deltax
        ' = 10, so nx and ny have to exceed 1 for a finite step.
        deltax = wx / (nx - 1)
        deltay = wy / (ny - 1)

    End Sub

    ''' <summary>
    ''' Writes one value per line with no keys, so each setting is identified only by its position.
    ''' Adding, removing or reordering a line shifts every later value for anything that reads the
    ''' file back by line.
    ''' </summary>
    Private Sub Wpth(pth)
        Dim filename = System.IO.Path.GetFileName(pth)
        ' Passing False overwrites any existing file rather than appending. Text is encoded as
        ' Shift_JIS.
        Dim sw As New StreamWriter(pth, False, System.Text.Encoding.GetEncoding("shift_jis"))

        sw.WriteLine(ComboBoxF.Text)
        sw.WriteLine(ComboBoxS.Text)
        ' NumericUpDown values are Decimal and are written with their default string form. Check
        ' box states are written as True or False.
        sw.WriteLine(NumericUpDown_L.Value)
        sw.WriteLine(NumericUpDown_N.Value)
        sw.WriteLine(NumericUpDown_N2.Value)
        sw.WriteLine(TextBox_wy.Text)
        sw.WriteLine(TextBox_wx.Text)
        sw.WriteLine(TextBox_a.Text)
        sw.WriteLine(TextBox_b.Text)
        sw.WriteLine(TextBox_c.Text)
        sw.WriteLine(TextBox_d.Text)

        ' Each set writes the same 12-line block in the same order: file name, y-direction values,
        ' the combo box, then x-direction values. Sets b and c follow the same pattern.
        sw.WriteLine(TextBox1a.Text)
        sw.WriteLine(TextBox_dya.Text)
        sw.WriteLine(TextBox_sya.Text)
        sw.WriteLine(NumericUpDown_ya.Value)
        sw.WriteLine(CheckBox4ya.Checked)
        sw.WriteLine(ComboBox2a.Text)
        sw.WriteLine(TextBox_ya.Text)
        sw.WriteLine(TextBox_dxa.Text)
        sw.WriteLine(TextBox_sxa.Text)
        sw.WriteLine(NumericUpDown_xa.Value)
        sw.WriteLine(CheckBox4xa.Checked)
        sw.WriteLine(TextBox_xa.Text)

        sw.WriteLine(TextBox1b.Text)
        sw.WriteLine(TextBox_dyb.Text)
        sw.WriteLine(TextBox_syb.Text)
        sw.WriteLine(NumericUpDown_yb.Value)
        sw.WriteLine(CheckBox4yb.Checked)
        sw.WriteLine(ComboBox2b.Text)
        sw.WriteLine(TextBox_yb.Text)
        sw.WriteLine(TextBox_dxb.Text)
        sw.WriteLine(TextBox_sxb.Text)
        sw.WriteLine(NumericUpDown_xb.Value)
        sw.WriteLine(CheckBox4xb.Checked)
        sw.WriteLine(TextBox_xb.Text)

        sw.WriteLine(TextBox1c.Text)
        sw.WriteLine(TextBox_dyc.Text)
        sw.WriteLine(TextBox_syc.Text)
        sw.WriteLine(NumericUpDown_yc.Value)
        sw.WriteLine(CheckBox4yc.Checked)
        sw.WriteLine(ComboBox2c.Text)
        sw.WriteLine(TextBox_yc.Text)
        sw.WriteLine(TextBox_dxc.Text)
        sw.WriteLine(TextBox_sxc.Text)
        sw.WriteLine(NumericUpDown_xc.Value)
        sw.WriteLine(CheckBox4xc.Checked)
        sw.WriteLine(TextBox_xc.Text)

        ' Side file names for the three sets follow the three blocks, then the shared display
        ' options.
        sw.WriteLine(TextBox6a.Text)
        sw.WriteLine(TextBox6b.Text)
        sw.WriteLine(TextBox6c.Text)

        sw.WriteLine(NumericUpDown5.Value)
        sw.WriteLine(TextBox1.Text)
        sw.WriteLine(NumericUpDown3.Value)
        sw.WriteLine(CheckBox3.Checked)
        sw.WriteLine(NumericUpDown2.Value)
        sw.WriteLine(CheckBox2.Checked)
        sw.WriteLine(CheckBox7.Checked)
        sw.WriteLine(NumericUpDown9.Value)

        sw.WriteLine(CheckBox1a.Checked)
        sw.WriteLine(CheckBox1b.Checked)
        sw.WriteLine(CheckBox1c.Checked)
        sw.WriteLine(CheckBox1d.Checked)
        sw.WriteLine(CheckBox1e.Checked)

        sw.WriteLine(TextBox_ax.Text)
        sw.WriteLine(TextBox_ay.Text)
        sw.WriteLine(NumericUpDown1.Value)
        sw.WriteLine(CheckBox4.Checked)
        sw.WriteLine(RadioButton_E.Checked)
        sw.WriteLine(CheckBox6a.Checked)
        sw.WriteLine(CheckBox6b.Checked)
        sw.WriteLine(CheckBox6c.Checked)

        sw.WriteLine(CheckBox5a.Checked)
        sw.WriteLine(CheckBox5b.Checked)
        sw.WriteLine(CheckBox5c.Checked)

        ' The stream is closed only on this path, so an exception from a WriteLine above leaves
        ' the file partly written.
        sw.Close()
    End Sub

    Private Sub Button9a_MouseDown(sender As Object, e As MouseEventArgs) Handles Button9a.MouseDown

    End Sub

    ''' <summary>
    ''' Steps ncnt back by NumericUpDown3 and redraws. It does nothing if the selected set's picture
    ''' box has no image, and it goes ahead when no set is selected.
    ''' </summary>
    Private Sub Button8a_Click(sender As Object, e As EventArgs) Handles Button8a.Click

        CheckBox1.Checked = False
        If (Label1a.BackColor = Color.FromArgb(255, 192, 192)) Then
            If (PictureBoxA.Image Is Nothing) Then Exit Sub
        ElseIf (Label1b.BackColor = Color.FromArgb(255, 192, 192)) Then
            If (PictureBoxB.Image Is Nothing) Then Exit Sub
        ElseIf (Label1c.BackColor = Color.FromArgb(255, 192, 192)) Then
            If (PictureBoxC.Image Is Nothing) Then Exit Sub
        End If

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' The whole step runs only when TextBox4's value differs from the step size in
        ' NumericUpDown3.
        If (TextBox4.Text <> NumericUpDown3.Value) Then

            kskp = 0
            ' fmax0 and fmin0 are assigned before fmax1 and fmin1 change below. In automatic mode
            ' (check box clear) they take the previous computed limits; in manual mode they take
            ' the values typed in TextBox0_a and TextBox0_b.
            If CheckBox4a.Checked = False Then fmax0 = fmax1 Else fmax0 = TextBox0_a.Text
            If CheckBox4b.Checked = False Then fmin0 = fmin1 Else fmin0 = TextBox0_b.Text

            If CheckBox4a.Checked = False Then
                TextBox2_a.Text = Format(fmax1, "0.000e+00")
                TextBox2_a.Refresh()
            Else
                fmax1 = TextBox2_a.Text
            End If

            If CheckBox4b.Checked = False Then
                TextBox2_b.Text = Format(fmin1, "0.000e+00")
                TextBox2_b.Refresh()
            Else
                fmin1 = TextBox2_b.Text
            End If

            ' TextBox4 must hold an integer; zero or a negative value is replaced by 1.
            If (CInt(TextBox4.Text) <= 0) Then
                TextBox4.Text = "1"
            End If
            ' Setup must run first so the settings file and the selection are current. The old
            ' count is saved in ncnt0 before ncnt is decreased.
            Setup()
            ncnt0 = ncnt
            ncnt -= CInt(NumericUpDown3.Value)

            ' A nonzero kg routes this one step through the draw button instead of Calc and is
            ' then cleared, so the next step uses Calc again.
            If kg = 0 Then
                Calc()
            Else
                Button_draw.PerformClick()
                kg = 0
            End If

            If kskp = 1 Then
                TextBox4.Refresh()
            End If

            EnableAllButtons()
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Forward counterpart of Button8a, with no TextBox4 condition and no reset of kskp before
    ''' recalculating.
    ''' </summary>
    Private Sub Button8b_Click(sender As Object, e As EventArgs) Handles Button8b.Click

        CheckBox1.Checked = False
        If (Label1a.BackColor = Color.FromArgb(255, 192, 192)) Then
            If (PictureBoxA.Image Is Nothing) Then Exit Sub
        ElseIf (Label1b.BackColor = Color.FromArgb(255, 192, 192)) Then
            If (PictureBoxB.Image Is Nothing) Then Exit Sub
        ElseIf (Label1c.BackColor = Color.FromArgb(255, 192, 192)) Then
            If (PictureBoxC.Image Is Nothing) Then Exit Sub
        End If

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        If CheckBox4a.Checked = False Then fmax0 = fmax1 Else fmax0 = TextBox0_a.Text
        If CheckBox4b.Checked = False Then fmin0 = fmin1 Else fmin0 = TextBox0_b.Text

        If CheckBox4a.Checked = False Then
            TextBox2_a.Text = Format(fmax1, "0.000e+00")
            TextBox2_a.Refresh()
        Else
            fmax1 = TextBox2_a.Text
        End If

        If CheckBox4b.Checked = False Then
            TextBox2_b.Text = Format(fmin1, "0.000e+00")
            TextBox2_b.Refresh()
        Else
            fmin1 = TextBox2_b.Text
        End If

        Setup()
        ncnt0 = ncnt
        ' For example, ncnt = 10 with a step of 5 gives ncnt0 = 10 and ncnt = 15.
        ncnt += CInt(NumericUpDown3.Value)

        If kg = 0 Then
            Calc()
        Else
            Button_draw.PerformClick()
            kg = 0
        End If

        ' When kskp is 2, the handler returns before EnableAllButtons and before the cursor is set
        ' back to Default.
        If (kskp = 2) Then Exit Sub
        If (kskp = 1) Then TextBox4.Refresh()
        EnableAllButtons()
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub TextBox2_a_Click(sender As Object, e As EventArgs) Handles TextBox2_a.Click

    End Sub

    ''' <summary>
    ''' Unchecking shows the limit currently in use, in scientific form; for example, 12345.6
    ''' becomes "1.235e+04".
    ''' </summary>
    Private Sub CheckBox4a_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4a.CheckedChanged
        If CheckBox4a.Checked = False Then TextBox0_a.Text = Format(fmax0, "0.000e+00")
    End Sub

    Private Sub CheckBox4b_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4b.CheckedChanged
        If CheckBox4b.Checked = False Then TextBox0_b.Text = Format(fmin0, "0.000e+00")
    End Sub

    Private Sub TextBox2_b_Click(sender As Object, e As EventArgs) Handles TextBox2_b.Click

    End Sub

    ''' <summary>
    ''' A double-click restores a neutral axis scale, since Setup1 multiplies every y-direction
    ''' extent by this value.
    ''' </summary>
    Private Sub TextBox_ay_DoubleClick(sender As Object, e As EventArgs) Handles TextBox_ay.DoubleClick
        TextBox_ay.Text = "1.0"
    End Sub

    Private Sub TextBox_ax_DoubleClick(sender As Object, e As EventArgs) Handles TextBox_ax.DoubleClick
        TextBox_ax.Text = "1.0"
    End Sub

    ''' <summary>
    ''' A right click sets the selection to the whole picture box: origin 0,0 and the box's client
    ''' width and height.
    ''' </summary>
    Private Sub PictureBoxA_MouseClick(sender As Object, e As MouseEventArgs) Handles PictureBoxA.MouseClick
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                TextBoxP1.Text = "0"
                TextBoxP2.Text = "0"
                TextBoxP3.Text = PictureBoxA.Width
                TextBoxP4.Text = PictureBoxA.Height
        End Select
    End Sub

    ''' <summary>
    ''' MouseDown and MouseUp do not check which button is pressed. The start point is shared with
    ''' boxes B and C through Xstart and Ystart.
    ''' </summary>
    Private Sub PictureBoxA_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBoxA.MouseDown
        Xstart = e.X
        Ystart = e.Y
        TextBoxP1.Text = Xstart
        TextBoxP2.Text = Ystart
    End Sub


    ''' <summary>
    ''' Control.MouseButtons reads the current button state, so the rectangle updates only while the
    ''' left button is held, whatever e.Button holds.
    ''' </summary>
    Private Sub PictureBoxA_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBoxA.MouseMove
        ' If Button is not pressed, then return
        If ((Control.MouseButtons And MouseButtons.Left) = _
        MouseButtons.Left) Then

            ' Get Rectangle coordinates
            Dim point1 As New Point(Xstart, Ystart)
            ' The start point and the current point are ordered with Min and Max, so dragging up
            ' or left still gives a rectangle with positive size in client coordinates.
            Dim point2 As New Point(e.X, e.Y)

            ' Create rectangle
            drawFinalRect = Rectangle.FromLTRB( _
                Math.Min(point1.X, point2.X), _
                Math.Min(point1.Y, point2.Y), _
                Math.Max(point1.X, point2.X), _
                Math.Max(point1.Y, point2.Y))

            ' Invalidate PictureBox and raise Paint event
            PictureBoxA.Invalidate()

        End If
    End Sub

    ''' <summary>
    ''' TextBoxP3 and TextBoxP4 get signed offsets, while drawFinalRect is normalized. For example,
    ''' pressing at (50,40) and releasing at (20,10) writes -30 and -30 but stores the rectangle
    ''' (20,10,30,30).
    ''' </summary>
    Private Sub PictureBoxA_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBoxA.MouseUp
        ' Get Rectangle coordinates
        Xwidth = e.X - Xstart
        Ywidth = e.Y - Ystart
        TextBoxP3.Text = Xwidth
        TextBoxP4.Text = Ywidth

        Dim point1 As New Point(Xstart, Ystart)
        Dim point2 As New Point(e.X, e.Y)

        ' Create rectangle
        drawFinalRect = Rectangle.FromLTRB( _
            Math.Min(point1.X, point2.X), _
            Math.Min(point1.Y, point2.Y), _
            Math.Max(point1.X, point2.X), _
            Math.Max(point1.Y, point2.Y))

        ' Invalidate PictureBox and raise Paint event
        PictureBoxA.Invalidate()
    End Sub

    ''' <summary>
    ''' The rectangle persists in drawFinalRect, so it is redrawn on every repaint of box A until it
    ''' becomes empty.
    ''' </summary>
    Private Sub PictureBoxA_Paint(sender As Object, e As PaintEventArgs) Handles PictureBoxA.Paint
        If (Not drawFinalRect.IsEmpty) Then
            ' Draw rubber band rectangle
            Using dashpen As New Pen(Color.Black, 2.0F)
                dashpen.DashStyle = Drawing2D.DashStyle.Dash
                e.Graphics.DrawRectangle(dashpen, drawFinalRect)
            End Using

        End If
    End Sub

    Private Sub PictureBoxB_MouseClick(sender As Object, e As MouseEventArgs) Handles PictureBoxB.MouseClick
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                TextBoxP1.Text = "0"
                TextBoxP2.Text = "0"
                TextBoxP3.Text = PictureBoxB.Width
                TextBoxP4.Text = PictureBoxB.Height
        End Select
    End Sub

    Private Sub PictureBoxB_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBoxB.MouseDown
        Xstart = e.X
        Ystart = e.Y
        TextBoxP1.Text = Xstart
        TextBoxP2.Text = Ystart
    End Sub

    ''' <summary>
    ''' Holds the dashed frame currently drawn on screen for box B, so the next move can erase it.
    ''' An empty rectangle means nothing is drawn.
    ''' </summary>
    Private lastRectB As Rectangle

    ''' <summary>
    ''' Box B draws directly on the screen with reversible frames instead of through Paint; drawing
    ''' the same frame twice restores the pixels beneath it.
    ''' </summary>
    Private Sub PictureBoxB_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBoxB.MouseMove
        ' If Button is not pressed, then return
        If ((Control.MouseButtons And MouseButtons.Left) = _
          MouseButtons.Left) Then

            ' Get Rectangle coordinates
            Dim start = PictureBoxB.PointToScreen(New Point(Xstart, Ystart))
            Dim final = PictureBoxB.PointToScreen(New Point(e.X, e.Y))
            ' Both corners are in screen coordinates; subtracting start gives the size. For
            ' example, start (300,200) and current point (340,260) give 40 by 60, and dragging up
            ' or left gives a negative size.
            Dim rect = New Rectangle(start, final - start)

            ' Erase the previous rectangle
            If Not lastRectB.IsEmpty Then ControlPaint.DrawReversibleFrame( _
                lastRectB, PictureBoxB.BackColor, _
                FrameStyle.Dashed)

            ' Draw the new rectangle
            ControlPaint.DrawReversibleFrame( _
                rect, PictureBoxB.BackColor, _
                FrameStyle.Dashed)
            ' Recorded so the next move or MouseUp erases exactly this frame.
            lastRectB = rect
        End If
    End Sub

    ''' <summary>
    ''' Erases the last dashed frame, then marks the final selection with a thick reversible frame.
    ''' </summary>
    Private Sub PictureBoxB_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBoxB.MouseUp
        ' Get Rectangle coordinates
        Xwidth = e.X - Xstart
        Ywidth = e.Y - Ystart
        TextBoxP3.Text = Xwidth
        TextBoxP4.Text = Ywidth
        Dim start = PictureBoxB.PointToScreen(New Point(Xstart, Ystart))
        Dim final = PictureBoxB.PointToScreen(New Point(e.X, e.Y))

        If Not lastRectB.IsEmpty Then ControlPaint.DrawReversibleFrame(lastRectB, PictureBoxB.BackColor, FrameStyle.Dashed)
        lastRectB = Rectangle.Empty

        ' The thick frame is not stored in lastRectB, so the next drag's erase step does not
        ' remove it.
        ControlPaint.DrawReversibleFrame( _
 New Rectangle(start, final - start), _
 PictureBoxB.BackColor, FrameStyle.Thick)

    End Sub

    Private Sub PictureBoxC_MouseClick(sender As Object, e As MouseEventArgs) Handles PictureBoxC.MouseClick
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                TextBoxP1.Text = "0"
                TextBoxP2.Text = "0"
                TextBoxP3.Text = PictureBoxC.Width
                TextBoxP4.Text = PictureBoxC.Height
        End Select
    End Sub

    Private Sub PictureBoxC_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBoxC.MouseDown
        Xstart = e.X
        Ystart = e.Y
        TextBoxP1.Text = Xstart
        TextBoxP2.Text = Ystart
    End Sub

    ''' <summary>
    ''' Same role as lastRectB, for box C.
    ''' </summary>
    Private lastRectC As Rectangle

    ''' <summary>
    ''' Identical to box B's rubber band, using lastRectC and box C's coordinates.
    ''' </summary>
    Private Sub PictureBoxC_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBoxC.MouseMove
        ' If Button is not pressed, then return
        If ((Control.MouseButtons And MouseButtons.Left) = _
          MouseButtons.Left) Then

            ' Get Rectangle coordinates
            Dim start = PictureBoxC.PointToScreen(New Point(Xstart, Ystart))
            Dim final = PictureBoxC.PointToScreen(New Point(e.X, e.Y))
            Dim rect = New Rectangle(start, final - start)

            ' Erase the previous rectangle
            If Not lastRectC.IsEmpty Then ControlPaint.DrawReversibleFrame( _
                lastRectC, PictureBoxC.BackColor, _
                FrameStyle.Dashed)

            ' Draw the new rectangle
            ControlPaint.DrawReversibleFrame( _
                rect, PictureBoxC.BackColor, _
                FrameStyle.Dashed)
            lastRectC = rect
        End If
    End Sub

    ''' <summary>
    ''' As in box B, the signed offsets go to TextBoxP3 and TextBoxP4, the dashed frame is erased,
    ''' and an untracked thick frame marks the final selection.
    ''' </summary>
    Private Sub PictureBoxC_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBoxC.MouseUp
        ' Get Rectangle coordinates
        Xwidth = e.X - Xstart
        Ywidth = e.Y - Ystart
        TextBoxP3.Text = Xwidth
        TextBoxP4.Text = Ywidth

        Dim start = PictureBoxC.PointToScreen(New Point(Xstart, Ystart))
        Dim final = PictureBoxC.PointToScreen(New Point(e.X, e.Y))

        If Not lastRectC.IsEmpty Then ControlPaint.DrawReversibleFrame(lastRectC, PictureBoxC.BackColor, FrameStyle.Dashed)
        lastRectC = Rectangle.Empty

        ControlPaint.DrawReversibleFrame( _
 New Rectangle(start, final - start), _
 PictureBoxC.BackColor, FrameStyle.Thick)

    End Sub


End Class
