' Event handlers for Form2's input controls. Most of them change the Run control's background to
' RGB 255,192,192 when a value, text, check state or list selection changes. The Click handlers on
' numeric fields copy the field's current value into the shared nvalue. ListBox_G9 is owner-drawn,
' and double-clicking an item opens Form7 beside this form with one of four message texts, then
' calls Scl7 and sets Form7's height from its contents.
Imports System.IO


Partial Public Class Form2
    Inherits System.Windows.Forms.Form

#Region "событие изменения"

    ''' <summary>
    ''' The ValueChanged handlers for SC2, SC3 and F1 all apply the same tint. SP1 and G8 only have
    ''' Click handlers, so changing them leaves Run's color as it is.
    ''' </summary>
    Private Sub NumericUpDown_SC2_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_SC2.ValueChanged
        Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub
    Private Sub NumericUpDown_SC2_Click(sender As Object, e As EventArgs) Handles NumericUpDown_SC2.Click
        ' Convert.ToInt32 on a Decimal rounds to the nearest even integer, so 2.5 becomes 2 and
        ' 3.5 becomes 4. The value is read at click time, so the result depends on when the click
        ' lands relative to the value change.
        nvalue = Convert.ToInt32(NumericUpDown_SC2.Value)
    End Sub
    Private Sub NumericUpDown_SC3_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_SC3.ValueChanged
        Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub
    Private Sub NumericUpDown_SC3_Click(sender As Object, e As EventArgs) Handles NumericUpDown_SC3.Click
        nvalue = Convert.ToInt32(NumericUpDown_SC3.Value)
    End Sub
    Private Sub NumericUpDown_F1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_F1.ValueChanged
        Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub
    Private Sub NumericUpDown_F1_Click(sender As Object, e As EventArgs) Handles NumericUpDown_F1.Click
        nvalue = Convert.ToInt32(NumericUpDown_F1.Value)
    End Sub
    Private Sub NumericUpDown_SP1_Click(sender As Object, e As EventArgs) Handles NumericUpDown_SP1.Click
        nvalue = Convert.ToInt32(NumericUpDown_SP1.Value)
    End Sub
    Private Sub NumericUpDown_G8_Click(sender As Object, e As EventArgs) Handles NumericUpDown_G8.Click
        nvalue = Convert.ToInt32(NumericUpDown_G8.Value)
    End Sub
    Private Sub Panel7_Paint(sender As Object, e As PaintEventArgs) Handles Panel7.Paint


    End Sub
    Private Sub TextBox_G6_TextChanged(sender As Object, e As EventArgs) Handles TextBox_G6.TextChanged
        ' Text that is exactly "-" leaves the color unchanged, so setting the box to "-" does not
        ' tint Run, while "-5" or "" does.
        If TextBox_G6.Text <> "-" Then Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub


    Private Sub TextBox_I1_TextChanged(sender As Object, e As EventArgs) Handles TextBox_I1.TextChanged
        If TextBox_I1.Text <> "-" Then Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub

    Private Sub TextBox_I5_TextChanged(sender As Object, e As EventArgs) Handles TextBox_I5.TextChanged
        If TextBox_I5.Text <> "-" Then Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub
    Private Sub TextBox_I6_TextChanged(sender As Object, e As EventArgs) Handles TextBox_I6.TextChanged
        If TextBox_I6.Text <> "-" Then Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub
    Private Sub TextBox_I7_TextChanged(sender As Object, e As EventArgs) Handles TextBox_I7.TextChanged
        If TextBox_I7.Text <> "-" Then Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub
    Private Sub TextBox_I8_TextChanged(sender As Object, e As EventArgs) Handles TextBox_I8.TextChanged
        If TextBox_I8.Text <> "-" Then Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub

    Private Sub CheckBox_SC0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_SC0.CheckedChanged
        Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub

    Private Sub TextBox_F2_TextChanged(sender As Object, e As EventArgs) Handles TextBox_F2.TextChanged
        Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub

    Private Sub CheckBox_SP0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_SP0.CheckedChanged
        Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub

    Private Sub TextBox_SP2_TextChanged(sender As Object, e As EventArgs) Handles TextBox_SP2.TextChanged
        Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub
    Private Sub TextBox_SP3_TextChanged(sender As Object, e As EventArgs) Handles TextBox_SP3.TextChanged
        Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub

    ''' <summary>
    ''' Changing the selection in ListBox_G9 tints Run just as the edits in other controls do.
    ''' </summary>
    Private Sub ListBox_G9_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox_G9.SelectedIndexChanged

        Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub

    Private Sub ListBox_G9_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles ListBox_G9.DrawItem
        ' Цвет фона в элементе.
        e.DrawBackground()

        ' Проверяем является ли элемент выделенным или нет.
        If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
            ' Если не выделен, то заполняем его белым цветом.
            e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        Else
            ' Если выделен, то заполняем его другим цветом.
            e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        End If

        ' Отображаем текст элемента.
        Using strBrush As New SolidBrush(Color.Black)
            ' A regular-style copy of the item font is created for each draw, and Using disposes
            ' it along with the brush once the text is drawn.
            Using strFont As New Font(e.Font, FontStyle.Regular)
                ' The text is always drawn in black at the item's top-left corner, whether the
                ' item is selected or not.
                e.Graphics.DrawString(CStr(ListBox_G9.Items(e.Index)), strFont, strBrush, e.Bounds.X, e.Bounds.Y)
            End Using
        End Using

        ' Рисуем прямоугольник в фокусе.
        e.DrawFocusRectangle()
    End Sub

    Private Sub ListBox_G9_DoubleClick(sender As Object, e As EventArgs) Handles ListBox_G9.DoubleClick
        ' Forms 7, 9 and 10 are all hidden first, so that Form7 is the only one of the three left
        ' showing.
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        ' This places Form7 305 pixels to the right of this form's top-left corner, level with its
        ' top. For example, if this form is at (100,50), Form7 goes to (405,50).
        Form7.Location = Me.Location + New Point(305, 0)
        Dim filen As String = ""

        ' Indexes 0 to 3 select msg2_g10 to msg2_g13. Any other index, including -1 when nothing
        ' is selected, leaves Form7's text unchanged.
        If ListBox_G9.SelectedIndex = 0 Then
            Form7.TextBox1.Text = msg2_g10

        ElseIf ListBox_G9.SelectedIndex = 1 Then
            Form7.TextBox1.Text = msg2_g11
        ElseIf ListBox_G9.SelectedIndex = 2 Then
            Form7.TextBox1.Text = msg2_g12
        ElseIf ListBox_G9.SelectedIndex = 3 Then
            Form7.TextBox1.Text = msg2_g13
        End If

        ' kfrm is shared state, and it is set to 2 on each double-click before Form7 is laid out.
        kfrm = 2
        If (File.Exists(filen)) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(filen)
            If oldImg IsNot Nothing Then oldImg.Dispose()

            Using fs As New FileStream(filen, FileMode.Open, FileAccess.Read), img1 As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img1.Height) / (img1.Width))
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Scl7()
        ' The height is computed after Scl7 so that it uses the sizes Scl7 leaves. For example, a
        ' text box 100 high and a picture height of 0 make Form7 142 high.
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

    End Sub


    Private Sub Label53_Click(sender As Object, e As EventArgs) Handles Label53.Click

    End Sub

    Private Sub Label51_Click(sender As Object, e As EventArgs) Handles Label51.Click

    End Sub

    Private Sub Label55_Click(sender As Object, e As EventArgs) Handles Label55.Click

    End Sub

    Private Sub TextBox_I1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox_I1.KeyPress

    End Sub

#End Region


End Class
