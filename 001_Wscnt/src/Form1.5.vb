' Handles events on the main form: loading a saved settings file into its controls, plus small
' handlers that keep related controls consistent. The load handler reads a Shift_JIS text file one
' line per control in a fixed order, so the file layout is exactly that order of reads. Lines
' after the first block fall back to defaults when blank or missing. Several handlers only set
' form-level fields such as kud, vud1 and kread. Check-box handlers keep pairs consistent, text
' changes in the 4b/4c boxes copy values into 7b/7c, and edits to the 0_a/0_b boxes mark
' Button_draw pink.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Any failing statement below is skipped and the next one runs. A line that won't convert,
        ' or a value outside a NumericUpDown's Minimum/Maximum, leaves that control unchanged, and
        ' the remaining lines are still read in order.
        On Error Resume Next
        Dim dr As System.Windows.Forms.DialogResult
        With OpenFileDialog1
            .Title = "ファイルの選択"
            .CheckFileExists = True
            .RestoreDirectory = True
            ' Only files whose names match wscnt*.pth are listed; the same pattern serves as the
            ' filter's label and its pattern.
            .Filter = "wscnt*.pth|wscnt*.pth"

            .FileName = ""

        End With

        ' Cancelling skips the whole load, but the TextBox1 and usb checks after End If still run.
        dr = OpenFileDialog1.ShowDialog()
        If dr = DialogResult.OK Then
            'ファイルが選択された時
            Dim zp As String = ""
            Dim fn As String
            fn = OpenFileDialog1.FileName
            Dim fr As New System.IO.FileStream(
          fn, System.IO.FileMode.Open,
          System.IO.FileAccess.Read, System.IO.FileShare.ReadWrite)
            Dim ef As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")
            Dim sr As New System.IO.StreamReader(fr, ef)

            ' Each ReadLine takes the next line, so the order of these assignments is the file
            ' format. Inserting or moving one shifts every later field.
            ComboBoxF.Text = sr.ReadLine()

            ComboBoxS.Text = sr.ReadLine()
            ' The line's text is converted implicitly to Decimal for Value, e.g. "12" gives 12.
            NumericUpDown_L.Value = sr.ReadLine()
            NumericUpDown_N.Value = sr.ReadLine()
            NumericUpDown_N2.Value = sr.ReadLine()
            TextBox_wy.Text = sr.ReadLine()
            TextBox_wx.Text = sr.ReadLine()
            TextBox_a.Text = sr.ReadLine()
            TextBox_b.Text = sr.ReadLine()
            TextBox_c.Text = sr.ReadLine()
            TextBox_d.Text = sr.ReadLine()

            TextBox1a.Text = sr.ReadLine()
            TextBox_dya.Text = sr.ReadLine()
            TextBox_sya.Text = sr.ReadLine()
            NumericUpDown_ya.Value = sr.ReadLine()
            ' Text such as "True" or "False" converts to Boolean. Anything else raises an error
            ' that is skipped, leaving the check state as it was.
            CheckBox4ya.Checked = sr.ReadLine()
            ComboBox2a.Text = sr.ReadLine()
            TextBox_ya.Text = sr.ReadLine()
            TextBox_dxa.Text = sr.ReadLine()
            TextBox_sxa.Text = sr.ReadLine()
            NumericUpDown_xa.Value = sr.ReadLine()
            CheckBox4xa.Checked = sr.ReadLine()
            TextBox_xa.Text = sr.ReadLine()

            TextBox1b.Text = sr.ReadLine()
            TextBox_dyb.Text = sr.ReadLine()
            TextBox_syb.Text = sr.ReadLine()
            NumericUpDown_yb.Value = sr.ReadLine()
            CheckBox4yb.Checked = sr.ReadLine()
            ComboBox2b.Text = sr.ReadLine()
            TextBox_yb.Text = sr.ReadLine()
            TextBox_dxb.Text = sr.ReadLine()
            TextBox_sxb.Text = sr.ReadLine()
            NumericUpDown_xb.Value = sr.ReadLine()
            CheckBox4xb.Checked = sr.ReadLine()
            TextBox_xb.Text = sr.ReadLine()

            TextBox1c.Text = sr.ReadLine()
            TextBox_dyc.Text = sr.ReadLine()
            TextBox_syc.Text = sr.ReadLine()
            NumericUpDown_yc.Value = sr.ReadLine()
            CheckBox4yc.Checked = sr.ReadLine()
            ComboBox2c.Text = sr.ReadLine()
            TextBox_yc.Text = sr.ReadLine()
            TextBox_dxc.Text = sr.ReadLine()
            TextBox_sxc.Text = sr.ReadLine()
            NumericUpDown_xc.Value = sr.ReadLine()
            CheckBox4xc.Checked = sr.ReadLine()
            TextBox_xc.Text = sr.ReadLine()

            TextBox6a.Text = sr.ReadLine()
            TextBox6b.Text = sr.ReadLine()
            TextBox6c.Text = sr.ReadLine()
            NumericUpDown5.Value = sr.ReadLine()

            TextBox1.Text = sr.ReadLine()
            NumericUpDown3.Value = sr.ReadLine()

            ' From here on each line is optional. At end of file ReadLine returns Nothing, and
            ' Nothing = "" is True in VB, so shorter files still load with the defaults below.
            zp = sr.ReadLine()
            If zp = "" Then
                CheckBox3.Checked = True
            Else
                CheckBox3.Checked = zp
            End If

            zp = sr.ReadLine()
            If zp = "" Then
                NumericUpDown2.Value = 7
            Else
                ' Clamped to at least 1, e.g. a stored "0" or "-3" loads as 1.
                NumericUpDown2.Value = Math.Max(CInt(zp), 1)
            End If

            zp = sr.ReadLine()
            If zp = "" Then
                CheckBox2.Checked = True
            Else
                CheckBox2.Checked = zp
            End If

            zp = sr.ReadLine()
            If zp = "" Then
                CheckBox7.Checked = False
            Else
                CheckBox7.Checked = zp
            End If

            zp = sr.ReadLine()
            If zp = "" Then
                NumericUpDown9.Value = 1
            Else
                ' Unlike the line for NumericUpDown2, no lower bound is applied here. An
                ' out-of-range value fails and is skipped.
                NumericUpDown9.Value = CInt(zp)
            End If

            zp = sr.ReadLine()
            If zp = "" Then
                CheckBox1a.Checked = True
            Else
                CheckBox1a.Checked = zp
            End If

            zp = sr.ReadLine()
            If zp = "" Then
                CheckBox1b.Checked = False
            Else
                CheckBox1b.Checked = zp
            End If

            zp = sr.ReadLine()
            If zp = "" Then
                CheckBox1c.Checked = True
            Else
                CheckBox1c.Checked = zp
            End If

            zp = sr.ReadLine()
            If zp = "" Then
                CheckBox1d.Checked = True
            Else
                CheckBox1d.Checked = zp
            End If

            zp = sr.ReadLine()
            If zp = "" Then
                CheckBox1e.Checked = True
            Else
                CheckBox1e.Checked = zp
            End If

            zp = sr.ReadLine()
            If zp = "" Then
                TextBox_ax.Text = "1.0"
            Else
                TextBox_ax.Text = zp
            End If

            zp = sr.ReadLine()
            If zp = "" Then
                TextBox_ay.Text = "1.0"
            Else
                TextBox_ay.Text = zp
            End If
            zp = sr.ReadLine()
            If zp = "" Then
                ' Setting this value fires NumericUpDown1_ValueChanged, so loading also updates
                ' kud and vud1.
                NumericUpDown1.Value = 100
            Else

                ' Clamped to at least 10, e.g. a stored "5" loads as 10 and "250" stays 250.
                NumericUpDown1.Value = Math.Max(CInt(zp), 10)
            End If

            ' This line is read only to move past it; its text is discarded and CheckBox4 is
            ' always cleared.
            zp = sr.ReadLine()
            CheckBox4.Checked = False
            ' Read straight from the next line with no empty-line default, so a missing line makes
            ' the conversion fail and RadioButton_E keeps its state.
            RadioButton_E.Checked = sr.ReadLine()

            zp = sr.ReadLine()
            If zp = "" Then
                CheckBox6a.Checked = False
            Else
                CheckBox6a.Checked = zp
            End If

            zp = sr.ReadLine()
            If zp = "" Then
                CheckBox6b.Checked = False
            Else
                CheckBox6b.Checked = zp
            End If

            zp = sr.ReadLine()
            If zp = "" Then
                CheckBox6c.Checked = False
            Else
                CheckBox6c.Checked = zp
            End If
            zp = sr.ReadLine()
            If zp = "" Then
                CheckBox5a.Checked = False
            Else
                CheckBox5a.Checked = zp
            End If

            zp = sr.ReadLine()
            If zp = "" Then
                CheckBox5b.Checked = False
            Else
                CheckBox5b.Checked = zp
            End If

            zp = sr.ReadLine()
            If zp = "" Then
                CheckBox5c.Checked = False
            Else
                CheckBox5c.Checked = zp
            End If
            ' Disposing the reader also closes the FileStream it wraps. Because errors are
            ' skipped, this is reached even if earlier lines failed.
            sr.Dispose()
        End If
        ' Or evaluates both comparisons. An empty box or a zero value is replaced with 50, after a
        ' load or a cancel alike.
        If TextBox1.Text = 0 Or TextBox1.Text = "" Then
            TextBox1.Text = 50
        End If
        ' When usb is "0", the four file-name boxes are overwritten with fixed names and locked.
        ' This runs after loading, so it overrides any names read from the file.
        If usb = "0" Then
            TextBox_a.Text = "i_x?.out"
            TextBox_b.Text = "i_xz_t.out"
            TextBox_c.Text = "m_x?.out"
            TextBox_d.Text = "i_far.out"
            TextBox_a.ReadOnly = True
            TextBox_b.ReadOnly = True
            TextBox_c.ReadOnly = True
            TextBox_d.ReadOnly = True
        End If
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' Runs on every value change, whether from the user or from the load above.
        kud = 1
        vud1 = NumericUpDown1.Value
    End Sub

    Private Sub TextBox3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox3.MouseDown
        Select Case e.Button
            ' Only a right click acts; other buttons are ignored.
            Case Windows.Forms.MouseButtons.Right
                TextBox1a.BackColor = System.Drawing.Color.FromName("White")
                TextBox1b.BackColor = System.Drawing.Color.FromName("White")
                TextBox1c.BackColor = System.Drawing.Color.FromName("White")
                TextBox6a.BackColor = System.Drawing.Color.FromName("White")
                TextBox6b.BackColor = System.Drawing.Color.FromName("White")
                TextBox6c.BackColor = System.Drawing.Color.FromName("White")
                ' After the six boxes are reset to white, TextBox3 moves to the back of its
                ' container's z-order, so overlapping controls show in front of it.
                TextBox3.SendToBack()

        End Select

    End Sub

    Private Sub TextBox_dxa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_dxa.TextChanged

    End Sub

    Private Sub TextBox_dya_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_dya.TextChanged

    End Sub

    Private Sub TextBox_dyb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_dyb.TextChanged

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Keeps at least one of the two boxes checked, but only when CheckBox2 is the one being
        ' cleared; clearing CheckBox3 is not checked here.
        If CheckBox2.Checked = False And CheckBox3.Checked = False Then
            CheckBox3.Checked = True
        End If

    End Sub

    Private Sub CheckBox1d_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1d.CheckedChanged

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Shows the default instance of Form3; calling this again while it is open does not create
        ' a second one.
        Form3.Show()

    End Sub

    Private Sub CheckBox1g_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1g.CheckedChanged
        ' Runs on both checking and unchecking, so kg becomes 1 either way.
        kg = 1

    End Sub

    Private Sub Panel4_Click(sender As Object, e As EventArgs) Handles Panel4.Click
        ' Setting TopMost and then clearing it brings the form to the front without leaving it
        ' always on top.
        Me.TopMost = True
        Me.Show()
        Me.TopMost = False
    End Sub

    Private Sub CheckBox5b_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5b.CheckedChanged
        ' CheckBox5b cannot stay checked while CheckBox6b is clear. Clearing it fires this handler
        ' once more, which then makes no further change.
        If CheckBox6b.Checked = False Then
            CheckBox5b.Checked = False
        End If

    End Sub

    Private Sub CheckBox5c_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5c.CheckedChanged
        ' Same rule for the c pair: CheckBox5c is forced clear whenever CheckBox6c is clear.
        If CheckBox6c.Checked = False Then
            CheckBox5c.Checked = False
        End If

    End Sub

    Private Sub TextBox6b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6b.TextChanged

    End Sub

    Private Sub TextBox0_a_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox0_a.TextChanged
        ' Button_draw is marked pink only from its default Control colour and only while both
        ' check boxes are clear. Once it is pink, later edits leave it unchanged.
        If Button_draw.BackColor = System.Drawing.SystemColors.Control And CheckBox1.Checked = False And CheckBox4a.Checked = False Then

            Button_draw.BackColor = System.Drawing.Color.FromArgb(255, 192, 192)
        End If

    End Sub

    Private Sub TextBox0_b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox0_b.TextChanged
        ' Same rule as TextBox0_a, with CheckBox4b in place of CheckBox4a.
        If Button_draw.BackColor = System.Drawing.SystemColors.Control And CheckBox1.Checked = False And CheckBox4b.Checked = False Then
            Button_draw.BackColor = System.Drawing.Color.FromArgb(255, 192, 192)
        End If

    End Sub

    Private Sub TextBox4b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4b.TextChanged
        ' Empty or non-numeric text is not carried on, as in TextBox4_TextChanged.
        If Not IsNumeric(TextBox4b.Text) Then Exit Sub
        If CheckBox6b.Checked = True Then
            ' Checked copies the text as is. Indeterminate stores the text plus 1, added as a
            ' number, e.g. "4" gives "5" and "4.5" gives "5.5".
            If CheckBox5b.CheckState = CheckState.Checked Then
                TextBox7b.Text = TextBox4b.Text
            ElseIf CheckBox5b.CheckState = CheckState.Indeterminate Then
                TextBox7b.Text = TextBox4b.Text + 1
            End If
        End If
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged

    End Sub

    Private Sub TextBox1a_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1a.TextChanged
        ' Editing this box resets kread to 0 only while Label1a has the same pink used to mark
        ' Button_draw.
        If Label1a.BackColor = System.Drawing.Color.FromArgb(255, 192, 192) Then
            kread = 0
        End If
    End Sub

    Private Sub TextBox1b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1b.TextChanged
        If Label1b.BackColor = System.Drawing.Color.FromArgb(255, 192, 192) Then
            kread = 0
        End If

    End Sub

    Private Sub TextBox1c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1c.TextChanged
        If Label1c.BackColor = System.Drawing.Color.FromArgb(255, 192, 192) Then
            kread = 0
        End If

    End Sub

    Private Sub TextBox4c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4c.TextChanged
        ' Mirrors TextBox4b_TextChanged for the c set. The IsNumeric guard also keeps the numeric
        ' +1 below from failing on text such as "abc".
        If Not IsNumeric(TextBox4c.Text) Then Exit Sub
        If CheckBox6c.Checked = True Then
            If CheckBox5c.CheckState = CheckState.Checked Then
                TextBox7c.Text = TextBox4c.Text
            ElseIf CheckBox5c.CheckState = CheckState.Indeterminate Then
                TextBox7c.Text = TextBox4c.Text + 1
            End If
        End If
    End Sub

    Private Sub Panel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.Click
        ' Same bring-to-front step as Panel4_Click.
        Me.TopMost = True
        Me.Show()
        Me.TopMost = False
    End Sub

    Private Sub CheckBox4xa_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4xa.CheckedChanged

    End Sub

    Private Sub TextBox4_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles TextBox4.MouseDoubleClick
        ' A double click resets the box to "1".
        TextBox4.Text = "1"
    End Sub

End Class
