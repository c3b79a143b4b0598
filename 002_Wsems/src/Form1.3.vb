' Event handlers for the main form's input controls. A change to TextBox_A2 checks TextBox_S4
' against half its value and enables or disables the plane radio buttons and the dependent inputs,
' here and on whichever of Form2, Form3 or Form4 matches ListBox1 and is visible. Most other
' handlers show an Add button while the matching Cancel button is visible. Double-click handlers
' open Form7 beside this form with a message and an optional picture, then size Form7 to fit both.
' The numeric up-down double-clicks share nvalue, so help opens only when the value equals the one
' stored by the previous double-click.
Imports System.Drawing.Text
Imports System.Runtime.CompilerServices
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub TextBox_A2_TextChanged(sender As Object, e As EventArgs)
        ' Returns early while the text is only a minus sign or not yet numeric, so a partly typed
        ' value changes nothing.
        If TextBox_A2.Text = Chr(&H2D) Or Not IsNumeric(TextBox_A2.Text) Then Exit Sub
        ' VB's And evaluates every operand, so S4 is tested for empty and numeric text before CSng
        ' reads it on the next line. A zero A2 skips the check entirely.
        If TextBox_S4.Enabled And TextBox_S4.Text <> "" And IsNumeric(TextBox_S4.Text) And TextBox_A2.Text <> 0 Then
            ' The check is strict. With A2 = 10, an S4 of -6 gives 6 > 5, so the warning shows and
            ' S4 resets to "0.0". An S4 of 5 is kept.
            If Math.Abs(CSng(TextBox_S4.Text)) > CSng(TextBox_A2.Text) / 2 Then
                MessageBox.Show(msg1_42, "Caution", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                TextBox_S4.Text = "0.0"
            End If
        End If
        ' Both A1 and A2 are normalised through Single with at least one and at most four
        ' decimals. For example "3" becomes "3.0" and "2.123456" becomes "2.1235". Text CSng
        ' cannot convert, such as an empty A1, exits before any control is touched.
        Dim stD As String = TextBox_A1.Text
        Dim stH As String = TextBox_A2.Text
        Dim lgD, lgH As String
        Try
            lgD = CSng(stD).ToString("##0.0###").Trim
        Catch fe As InvalidCastException
            Exit Sub
        End Try
        Try
            lgH = CSng(stH).ToString("##0.0###").Trim
        Catch fe As InvalidCastException
            Exit Sub
        End Try

        ' A zero A2 allows only the xz plane: xz is enabled and checked, yz and xy are disabled,
        ' and S4 and the F and L inputs are switched off. Any nonzero value re-enables them, but
        ' xz keeps its previous Enabled state.
        If Single.Parse(lgH) = 0 Then
            RadioButton_yz.Enabled = False
            RadioButton_xz.Enabled = True
            RadioButton_xz.Checked = True
            RadioButton_xy.Enabled = False
            TextBox_S4.Enabled = False
            TextBox_F3.Enabled = False
            TextBox_F5.Enabled = False
            TextBox_F7.Enabled = False
            TextBox_L3.Enabled = False
            TextBox_L5.Enabled = False
            TextBox_L7.Enabled = False
        Else
            RadioButton_yz.Enabled = True
            TextBox_S4.Enabled = True
            TextBox_F3.Enabled = True
            TextBox_F5.Enabled = True
            TextBox_F7.Enabled = True
            TextBox_L3.Enabled = True
            TextBox_L5.Enabled = True
            TextBox_L7.Enabled = True
        End If
        ' xy is enabled only when both xz and yz are enabled, so it follows the xz state left from
        ' elsewhere whenever A2 is nonzero.
        If RadioButton_xz.Enabled And RadioButton_yz.Enabled Then
            RadioButton_xy.Enabled = True
        Else
            RadioButton_xy.Enabled = False
        End If
        ' The companion form is synced only if it is the one selected in ListBox1 and is currently
        ' visible. On every companion form, a zero A2 always disables the I3 input, while a
        ' nonzero A2 leaves I3 enabled only when A1 is nonzero.
        If ListBox1.SelectedIndex = 0 And Form2.Visible Then
            If Single.Parse(lgH) = 0 Then
                Form2.RadioButton_yz.Enabled = False
                Form2.RadioButton_xz.Enabled = True
                Form2.RadioButton_xz.Checked = True
                Form2.TextBox_I6.Enabled = False
                Form2.TextBox_I8.Enabled = False
                Form2.TextBox_Ia.Enabled = False
                Form2.NumericUpDown_Ic.Enabled = False
                Form2.ListBox_G5.Enabled = False
                Form2.NumericUpDown_SC2.Enabled = False
                Form2.TextBox_I3.Enabled = False
            Else
                Form2.RadioButton_yz.Enabled = True
                Form2.TextBox_I6.Enabled = True
                Form2.TextBox_I8.Enabled = True
                Form2.TextBox_Ia.Enabled = True
                Form2.NumericUpDown_Ic.Enabled = True
                Form2.ListBox_G5.Enabled = True
                Form2.NumericUpDown_SC2.Enabled = True
                If Single.Parse(lgD) = 0 Then
                    Form2.TextBox_I3.Enabled = False
                Else
                    Form2.TextBox_I3.Enabled = True
                End If
            End If
        ElseIf ListBox1.SelectedIndex = 1 And Form3.Visible Then
            ' Recomputed before the enable checks, whether or not A2 is zero. For example I6 = 1.5
            ' and A2 = 4 give "12.00", and A2 = 0 gives "0.00". Single.Parse needs
            ' Form3.TextBox_I6 to hold a number here.
            Form3.TextBox_I6a.Text = (2.0 * Single.Parse(Form3.TextBox_I6.Text) * Single.Parse(TextBox_A2.Text)).ToString("#0.00")
            If Single.Parse(lgH) = 0 Then
                Form3.RadioButton_yz.Enabled = False
                Form3.RadioButton_xz.Enabled = True
                Form3.RadioButton_xz.Checked = True
                Form3.CheckBox2.Enabled = False
                Form3.TextBox_I6.Enabled = False
                Form3.TextBox_I6a.Enabled = False
                Form3.TextBox_I8.Enabled = False
                Form3.TextBox_I3.Enabled = False
                Form3.TextBox_G2.Enabled = False
            Else
                Form3.RadioButton_yz.Enabled = True
                Form3.CheckBox2.Enabled = True
                Form3.TextBox_I6.Enabled = True
                Form3.TextBox_I6a.Enabled = True
                Form3.TextBox_I8.Enabled = True
                ' On Form3, a zero A1 switches off G2 as well as I3.
                If Single.Parse(lgD) = 0 Then
                    Form3.TextBox_I3.Enabled = False
                    Form3.TextBox_G2.Enabled = False
                Else
                    Form3.TextBox_I3.Enabled = True
                    Form3.TextBox_G2.Enabled = True
                End If
            End If
        ElseIf ListBox1.SelectedIndex = 2 And Form4.Visible Then
            If Single.Parse(lgH) = 0 Then
                Form4.RadioButton_yz.Enabled = False
                Form4.RadioButton_xz.Enabled = True
                Form4.RadioButton_xz.Checked = True
                Form4.TextBox_I6.Enabled = False
                Form4.TextBox_I8.Enabled = False
                Form4.TextBox_Ia.Enabled = False
                Form4.TextBox_I3.Enabled = False
            Else
                Form4.RadioButton_yz.Enabled = True
                Form4.TextBox_I6.Enabled = True
                Form4.TextBox_I8.Enabled = True
                Form4.TextBox_Ia.Enabled = True
                If Single.Parse(lgD) = 0 Then
                    Form4.TextBox_I3.Enabled = False
                Else
                    Form4.TextBox_I3.Enabled = True
                End If
            End If
        End If

        Dim ds As Boolean = RadioButton_xy.Enabled
        ' Each section that is in edit mode, shown by its Cancel button being visible, gets its
        ' Add button back so the new dimensions can be applied.
        If Cancel_M.Visible Then Add_M0.Visible = True
        If Cancel_B.Visible Then Add_B0.Visible = True
        If Cancel_F.Visible Then Add_F0.Visible = True
        If Cancel_L.Visible Then Add_L0.Visible = True
        ' The draw button turns light red on every A2 change that gets past the early exits.
        Button_draw.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub HscrolledListBox_B_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ListBox_M1_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' Only a change made while the M1 option is checked offers the Add button.
        If RadioButton_M1.Checked = True Then
            If Cancel_M.Visible Then Add_M0.Visible = True
        End If
    End Sub

    Private Sub ListBox_M2_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' A selected item longer than 8 characters is replaced by its first 8 characters, so
        ' "ABCDEFGHIJ" is set as "ABCDEFGH". The assignment can raise this handler again.
        If Len(ListBox_M2.SelectedItem) > 8 Then ListBox_M2.SelectedItem = Mid(ListBox_M2.SelectedItem, 1, 8)
        If RadioButton_M2.Checked = True Then
            If Cancel_M.Visible Then Add_M0.Visible = True
        End If
    End Sub

    Private Sub TextBox_M3_TextChanged(sender As Object, e As EventArgs)
        ' TextBox_M3, M4 and M5 changes are all tied to the M3 option.
        If RadioButton_M3.Checked = True Then
            If Cancel_M.Visible Then Add_M0.Visible = True
        End If
    End Sub

    Private Sub TextBox_M3_doubleclick(sender As Object, e As EventArgs)
        ' Form7, Form9 and Form10 are hidden first so only one help panel is open. Form7 is then
        ' shown 528 pixels to the right of this form's top-left corner.
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(528, 0)
        Dim imgpath As String = CurDir & ""
        ' When no file exists at the path, the picture box height becomes 0 and Form7 fits the
        ' text alone.
        If File.Exists(imgpath) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            ' The old image is disposed only after the new one is assigned, so the picture box
            ' never holds a disposed image.
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(imgpath)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            ' The file is opened a second time only to read its pixel size. The height keeps the
            ' aspect ratio: a 400-pixel-wide box with an 800×600 image gets 300.
            Using fs As New FileStream(imgpath, FileMode.Open, FileAccess.Read), img = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg1_m03
        ' kfrm is set to 1 before Scl7 runs.
        kfrm = 1
        Scl7()
        ' The final height is read after Scl7 returns. It sums the text box, the picture and a
        ' fixed 42 pixels.
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub TextBox_M4_TextChanged(sender As Object, e As EventArgs)
        ' TextBox_M4 changes offer the Add button only when the M3 option is checked.
        If RadioButton_M3.Checked = True Then
            If Cancel_M.Visible Then Add_M0.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Same help sequence as TextBox_M3_doubleclick, showing msg1_m04.
    ''' </summary>
    Private Sub TextBox_M4_doubleclick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(528, 0)
        Dim imgpath As String = CurDir & ""
        If File.Exists(imgpath) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(imgpath)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New FileStream(imgpath, FileMode.Open, FileAccess.Read), img = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg1_m04
        kfrm = 1
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub TextBox_M5_TextChanged(sender As Object, e As EventArgs)
        ' TextBox_M5 changes are also gated on the M3 option.
        If RadioButton_M3.Checked = True Then
            If Cancel_M.Visible Then Add_M0.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Same help sequence as TextBox_M3_doubleclick, showing msg1_m05.
    ''' </summary>
    Private Sub TextBox_M5_doubleclick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(528, 0)
        Dim imgpath As String = CurDir & ""
        If File.Exists(imgpath) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(imgpath)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New FileStream(imgpath, FileMode.Open, FileAccess.Read), img = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg1_m05
        kfrm = 1
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub ListBox_M3_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' Unlike the M1 and M2 lists, this list offers Add regardless of which M option is
        ' checked.
        If Cancel_M.Visible Then Add_M0.Visible = True
    End Sub

    Private Sub ListBox_B1_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' With ListBox1 at index 1, only the first two B1 entries are allowed, so picking index 3
        ' falls back to 0. With index 2, B1 is pinned to 0. The reset raises this handler again,
        ' which then finds a valid index.
        If ListBox1.SelectedIndex = 1 Then
            If ListBox_B1.SelectedIndex >= 2 Then ListBox_B1.SelectedIndex = 0
        ElseIf ListBox1.SelectedIndex = 2 Then
            ListBox_B1.SelectedIndex = 0
        End If
        If Cancel_B.Visible Then Add_B0.Visible = True
    End Sub

    Private Sub NumericUpDown_B_doubleclick(sender As Object, e As EventArgs)
        ' Help opens only when the value equals nvalue. After the value changes, the first
        ' double-click just records it and the next one opens the panel. For example, with nvalue
        ' = 3 and a value of 5, nothing opens and nvalue becomes 5.
        If NumericUpDown_B.Value = nvalue Then
            Form7.Hide()
            Form9.Hide()
            Form10.Hide()
            Form7.Show()
            Form7.StartPosition = FormStartPosition.Manual
            Form7.Location = Me.Location + New Point(528, 0)
            Dim imgpath As String = CurDir & ""
            If File.Exists(imgpath) Then
                Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
                Dim oldImg As Image = Form7.PictureBox1.Image
                Form7.PictureBox1.Image = Image.FromFile(imgpath)
                If oldImg IsNot Nothing Then oldImg.Dispose()
                Using fs As New FileStream(imgpath, FileMode.Open, FileAccess.Read), img = Image.FromStream(fs)
                    Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
                End Using
            Else
                Form7.PictureBox1.Height = 0
            End If
            Form7.TextBox1.Text = msg1_b02
            kfrm = 1
            Scl7()
            Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
        End If
        ' nvalue is shared with the Bp and F double-click handlers, so a double-click on one
        ' control can set up the next one on another.
        nvalue = CInt(NumericUpDown_B.Value)
    End Sub

    Private Sub NumericUpDown_B_ValueChanged(sender As Object, e As EventArgs)
        If Cancel_B.Visible = True Then Add_B0.Visible = True
    End Sub

    Private Sub NumericUpDown_Bp_doubleclick(sender As Object, e As EventArgs)
        ' Same nvalue gate as NumericUpDown_B_doubleclick.
        If NumericUpDown_Bp.Value = nvalue Then
            Form7.Hide()
            Form9.Hide()
            Form10.Hide()
            Form7.Show()
            Form7.StartPosition = FormStartPosition.Manual
            Form7.Location = Me.Location + New Point(528, 0)
            Dim imgpath As String = ""
            ' All three ListBox1 cases show msg1_b05. Only index 2 names a picture file, and any
            ' other index keeps the initial path.
            If ListBox1.SelectedIndex = 0 Then
                imgpath = CurDir & ""
                Form7.TextBox1.Text = msg1_b05
            ElseIf ListBox1.SelectedIndex = 1 Then
                imgpath = CurDir & ""
                Form7.TextBox1.Text = msg1_b05
            ElseIf ListBox1.SelectedIndex = 2 Then
                imgpath = CurDir & "\picture\1_b05.png"
                Form7.TextBox1.Text = msg1_b05
            End If
            kfrm = 1

            If File.Exists(imgpath) Then
                Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
                Dim oldImg As Image = Form7.PictureBox1.Image
                Form7.PictureBox1.Image = Image.FromFile(imgpath)
                If oldImg IsNot Nothing Then oldImg.Dispose()
                Using fs As New FileStream(imgpath, FileMode.Open, FileAccess.Read), img = Image.FromStream(fs)
                    Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
                End Using
            Else
                Form7.PictureBox1.Height = 0
            End If
            Scl7()
            Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
        End If
        nvalue = CInt(NumericUpDown_Bp.Value)
    End Sub

    Private Sub NumericUpDown_Bp_ValueChanged(sender As Object, e As EventArgs)
        If Cancel_B.Visible = True Then Add_B0.Visible = True
        ' Bp is forced back to 0 unless ListBox1 is at index 2. Setting Value raises ValueChanged
        ' again, but the second pass finds 0 and the value stays unchanged.
        If ListBox1.SelectedIndex <> 2 Then NumericUpDown_Bp.Value = 0
    End Sub

    Private Sub TextBox_B1_TextChanged(sender As Object, e As EventArgs)
        If Cancel_B.Visible = True Then Add_B0.Visible = True
    End Sub

    Private Sub TextBox_B1_doubleclick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(528, 0)

        ' The 2_b06.png default is used only when ListBox1 is outside 0 to 2, for example -1 with
        ' nothing selected. Indexes 0 and 1 share 1_b06.png.
        Dim imgpath As String = CurDir & "\picture\2_b06.png"
        If ListBox1.SelectedIndex = 0 Then
            imgpath = CurDir & "\picture\1_b06.png"
        ElseIf ListBox1.SelectedIndex = 1 Then
            imgpath = CurDir & "\picture\1_b06.png"
        ElseIf ListBox1.SelectedIndex = 2 Then
            imgpath = CurDir & "\picture\1_b06a.png"
        End If
        If File.Exists(imgpath) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(imgpath)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New FileStream(imgpath, FileMode.Open, FileAccess.Read), img = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg1_b06
        kfrm = 1
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub TextBox_B_TextChanged(sender As Object, e As EventArgs)
        If Cancel_B.Visible = True Then Add_B0.Visible = True
    End Sub

    Private Sub TextBox_B_doubleclick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(528, 0)
        ' This help always uses one picture and msg1_b08, whatever ListBox1 shows.
        Dim imgpath As String = CurDir & "\picture\1_b08.png"
        If File.Exists(imgpath) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(imgpath)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New FileStream(imgpath, FileMode.Open, FileAccess.Read), img = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg1_b08
        kfrm = 1
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub NumericUpDown_F_doubleclick(sender As Object, e As EventArgs)
        ' Same nvalue gate as the B up-down. The panel shows msg1_f_1, and nvalue is updated
        ' afterwards in every case.
        If NumericUpDown_F.Value = nvalue Then
            Form7.Hide()
            Form9.Hide()
            Form10.Hide()
            Form7.Show()
            Form7.StartPosition = FormStartPosition.Manual
            Form7.Location = Me.Location + New Point(528, 0)
            Dim imgpath As String = CurDir & ""
            If File.Exists(imgpath) Then
                Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
                Dim oldImg As Image = Form7.PictureBox1.Image
                Form7.PictureBox1.Image = Image.FromFile(imgpath)
                If oldImg IsNot Nothing Then oldImg.Dispose()
                Using fs As New FileStream(imgpath, FileMode.Open, FileAccess.Read), img = Image.FromStream(fs)
                    Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
                End Using
            Else
                Form7.PictureBox1.Height = 0
            End If
            Form7.TextBox1.Text = msg1_f_1
            kfrm = 1
            Scl7()
            Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
        End If
        nvalue = CInt(NumericUpDown_F.Value)
    End Sub


    Private Sub NumericUpDown_F_ValueChanged(sender As Object, e As EventArgs)
        ' NumericUpDown_F value changes offer the Add button only while the F section's Cancel
        ' button is visible.
        If Cancel_F.Visible = True Then Add_F0.Visible = True
    End Sub


    Private Sub TextBox_F_doubleclick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Point(528, 0)
        ' The F text box help always uses the 1_f00.png picture and msg1_f00.
        Dim imgpath As String = CurDir & "\picture\1_f00.png"
        If File.Exists(imgpath) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(imgpath)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New FileStream(imgpath, FileMode.Open, FileAccess.Read), img = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg1_f00
        kfrm = 1
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub
    Private Sub TextBox_F_TextChanged(sender As Object, e As EventArgs)
        ' An empty box becomes "0". A numeric value is then rewritten as a whole number without group
        ' separators, so "2.5" becomes "2" and "3.5" becomes "4" because CInt rounds halves to
        ' even. Each assignment raises this handler again until the text stops changing.
        If TextBox_F.Text = "" Then TextBox_F.Text = "0"
        If IsNumeric(TextBox_F.Text) Then TextBox_F.Text = CInt(TextBox_F.Text).ToString("###0")
        ' The Add button is offered after the normalising reassignments, so it reflects the final
        ' text.
        If Cancel_F.Visible = True Then Add_F0.Visible = True
    End Sub

End Class
