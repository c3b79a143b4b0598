' A source-settings window. Each time it becomes visible it reads fixed-width fields from
' wsr_ems.dat (Shift_JIS) in the current directory into its controls. It then enables or disables
' the xz and yz inputs according to whether Form1's A1 and A2 values are zero. Edits to most
' inputs paint the Run button pink to show that the settings changed. I5 and I6 are kept in step
' with their "a" companions through I5a = 2 × I5 × A1 and the inverse, and the checkboxes pin them
' to 1.0. Double-clicks open the Form7, Form9 and Form10 viewers to the right of this form, set
' kfrm to 3 and call Scl7 or Scl9.
Imports System.IO

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' VisibleChanged fires on hide as well as show, so all work is guarded by Visible. Any
    ''' exception in the block shows one caution box and leaves the controls partly filled. Such
    ''' exceptions include a line too short for a Substring, a missing line (ReadLine returns
    ''' Nothing), or a text that does not parse.
    ''' </summary>
    Private Sub Form3_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Try
            If Me.Visible = True Then
                Me.Text = "Wsr_ems / \" & Fcap & " / Source setting"
                Dim buf As String
                ' The late-bound COM object is used only for the file-size test below.
                Dim fso = CreateObject("Scripting.FileSystemObject")
                ' CurDir is read at the moment the form is shown, so the file found depends on the
                ' current working directory, not on the program's folder.
                Dim filepath As String = CurDir & "\wsr_ems.dat"
                If System.IO.File.Exists(filepath) = True Then
                    ' An existing but empty file is skipped entirely: no control is touched, and
                    ' ListBox_G4 does not get the default index that a missing file gets.
                    If fso.GetFile(filepath).Size <> 0 Then
                        ' ReadWrite sharing lets the file be opened while another process holds it
                        ' open. The stream is closed when the StreamReader's Using block ends.
                        Dim FS As New System.IO.FileStream(filepath, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.ReadWrite)
                        Dim Encode As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")
                        Using SR As New System.IO.StreamReader(FS, Encode)
                        ' Two header lines are skipped, so the third line is the G record. Every
                        ' field is 10 characters wide, so this line must be at least 50 characters
                        ' long, or the G1–G5 reads abort the load.
                        SR.ReadLine()
                        SR.ReadLine()
                        buf = SR.ReadLine()
                        TextBox_G1.Text = buf.Substring(0, 10).Trim
                        TextBox_G2.Text = buf.Substring(10, 10).Trim
                        TextBox_G3.Text = buf.Substring(20, 10).Trim
                        ' The trimmed text is converted to an Integer index, e.g. "2" selects the
                        ' third entry. Non-numeric or out-of-range text falls through to the outer
                        ' handler.
                        ListBox_G4.SelectedIndex = buf.Substring(30, 10).Trim
                        NumericUpDown_G5.Text = buf.Substring(40, 10).Trim
                        ' Only the G6 field has its own fallback. A line under 60 characters or a
                        ' bad index selects entry 0 instead of aborting the whole load.
                        Try
                            ListBox_G6.SelectedIndex = buf.Substring(50, 10).Trim
                        Catch ex As Exception
                            ListBox_G6.SelectedIndex = 0
                        End Try
                        SR.ReadLine()
                        SR.ReadLine()
                        SR.ReadLine()
                        buf = SR.ReadLine()
                        TextBox_I1.Text = buf.Substring(0, 10).Trim
                        TextBox_I2.Text = buf.Substring(10, 10).Trim
                        TextBox_I3.Text = buf.Substring(20, 10).Trim
                        TextBox_I4.Text = buf.Substring(30, 10).Trim
                        SR.ReadLine()
                        buf = SR.ReadLine()
                        TextBox_I5.Text = buf.Substring(0, 10).Trim
                        TextBox_I6.Text = buf.Substring(10, 10).Trim
                        TextBox_I7.Text = buf.Substring(20, 10).Trim
                        TextBox_I8.Text = buf.Substring(30, 10).Trim
                        ' A stored value of exactly 1 means the checkbox mode. Otherwise I5a = 2 *
                        ' I5 * A1, e.g. I5 = 0.25 and A1 = 4 give "2.00". Changing Checked fires
                        ' CheckBox1_CheckedChanged, which rewrites I5 and marks the run as
                        ' outdated, so I5 is read from the line again.
                        If Single.Parse(TextBox_I5.Text) = 1 Then
                            CheckBox1.Checked = True
                            TextBox_I5a.Text = "1.0"
                        Else
                            CheckBox1.Checked = False
                            TextBox_I5.Text = buf.Substring(0, 10).Trim
                            TextBox_I5a.Text = (2 * Single.Parse(TextBox_I5.Text) * Single.Parse(Form1.TextBox_A1.Text)).ToString("#0.00")
                        End If
                        ' Same rule as I5, but on the yz side with A2, e.g. I6 = 0.5 and A2 = 3
                        ' give "3.00".
                        If Single.Parse(TextBox_I6.Text) = 1 Then
                            CheckBox2.Checked = True
                            TextBox_I6a.Text = "1.0"
                        Else
                            CheckBox2.Checked = False
                            TextBox_I6.Text = buf.Substring(10, 10).Trim
                            TextBox_I6a.Text = (2 * Single.Parse(TextBox_I6.Text) * Single.Parse(Form1.TextBox_A2.Text)).ToString("#0.00")
                        End If
                        ' The two trailing lines are read and discarded; their content has no
                        ' effect on the controls.
                        SR.ReadLine()
                        SR.ReadLine()
                        End Using
                    End If
                Else
                    ' Without a data file only G4 gets a default, and every other control keeps
                    ' its current value.
                    ListBox_G4.SelectedIndex = 0
                End If
                RadioButton_yz.Enabled = Form1.RadioButton_yz.Enabled
                RadioButton_yz.Checked = Form1.RadioButton_yz.Checked
                RadioButton_xz.Enabled = Form1.RadioButton_xz.Enabled
                RadioButton_xz.Checked = Form1.RadioButton_xz.Checked
                ' Both plane buttons start enabled and checked, and the A2 and A1 tests below
                ' decide the final state.
                RadioButton_yz.Enabled = True
                RadioButton_yz.Checked = True
                RadioButton_xz.Enabled = True
                RadioButton_xz.Checked = True
                buf = Form1.TextBox_A2.Text
                ' A2 is rounded through the "##0.0###" format before the zero test, so anything
                ' that rounds to 0 at four decimals counts as zero. A zero A2 turns off the yz
                ' plane, the I6 side and Form1's S4 box.
                If Single.Parse(CSng(buf).ToString("##0.0###").Trim) = 0 Then
                    RadioButton_yz.Enabled = False
                    RadioButton_yz.Checked = False
                    RadioButton_xz.Enabled = True
                    RadioButton_xz.Checked = True
                    Form1.TextBox_S4.Enabled = False
                    CheckBox2.Enabled = False
                    TextBox_I6.Enabled = False
                    TextBox_I6a.Enabled = False
                    TextBox_I8.Enabled = False
                Else
                    RadioButton_yz.Enabled = True
                    RadioButton_yz.Checked = True
                    Form1.TextBox_S4.Enabled = True
                    CheckBox2.Enabled = True
                    TextBox_I6.Enabled = True
                    TextBox_I6a.Enabled = True
                    TextBox_I8.Enabled = True
                End If
                ' A1 is tested after A2, so it wins when both are zero. Trace: A2 = 0 leaves xz
                ' checked, then A1 = 0 disables xz and enables and checks yz.
                buf = Form1.TextBox_A1.Text
                If Single.Parse(CSng(buf).ToString("##0.0###").Trim) = 0 Then
                    RadioButton_xz.Enabled = False
                    RadioButton_xz.Checked = False
                    RadioButton_yz.Enabled = True
                    RadioButton_yz.Checked = True
                    Form1.TextBox_S3.Enabled = False
                    CheckBox1.Enabled = False
                    TextBox_I5.Enabled = False
                    TextBox_I5a.Enabled = False
                    TextBox_I7.Enabled = False
                Else
                    RadioButton_xz.Enabled = True
                    RadioButton_xz.Checked = True
                    Form1.TextBox_S3.Enabled = True
                    CheckBox1.Enabled = True
                    TextBox_I5.Enabled = True
                    TextBox_I5a.Enabled = True
                    TextBox_I7.Enabled = True
                End If
                ' If either side was disabled, I3 and G2 are disabled too. Nothing in this handler
                ' enables them again, so they stay off on later showings until other code enables
                ' them.
                If TextBox_I5.Enabled = False Or TextBox_I6.Enabled = False Then
                    TextBox_I3.Enabled = False
                    TextBox_G2.Enabled = False
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(msg1_c08, "Caution", MessageBoxButtons.OK)
        End Try
    End Sub
    ''' <summary>
    ''' A lone "-" is how a negative number starts, so it does not flag a change yet. Any other
    ''' text, including an empty box or text set by the loader, paints Run pink.
    ''' </summary>
    Private Sub TextBox_I2_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox_I2.TextChanged
        If TextBox_I2.Text <> "-" Then
            Run.BackColor = Color.FromArgb(255, 192, 192)
        End If
    End Sub
    ''' <summary>
    ''' Double-clicking the form background returns to the main window without closing this one.
    ''' </summary>
    Private Sub Form3_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Me.DoubleClick
        Form1.Show()
        Form1.BringToFront()
    End Sub
    Private Sub Panel6_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel6.Paint
    End Sub
    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Form9 is hidden and shown again so that it reappears in front, then moved 277 pixels to the
    ''' right of this form. Its action buttons are reset before the selected entry decides which of
    ''' them to show.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        Form9.Hide()
        Form10.Hide()
        Form9.Show()
        Form9.StartPosition = FormStartPosition.Manual
        Form9.Location = Me.Location + New Size(277, 0)
        Dim fn As String = ""
        Dim png As String = ""
        Form9.Button2.Visible = True
        Form9.CheckBox1.Visible = True
        Form9.Button3.Visible = False
        Form9.Button4.Visible = False
        Form9.Button5.Visible = False
        ' Entry 0 is wsr.dat and entries 1–3 are .out files without a picture. Entries 4–13 each
        ' have a picture, and 14–15 show Button4 but have no picture. An index outside 0–15 picks
        ' no file.
        If ListBox2.SelectedIndex = 0 Then
            fn = CurDir & "\wsr.dat"
            Form9.TextBox1.Text = msg3_t00
        ElseIf ListBox2.SelectedIndex = 1 Then
            fn = CurDir & "\wsr.out"
            Form9.TextBox1.Text = msg3_t01
        ElseIf ListBox2.SelectedIndex = 2 Then
            fn = CurDir & "\wsr1.out"
            Form9.TextBox1.Text = msg3_t02
        ElseIf ListBox2.SelectedIndex = 3 Then
            fn = CurDir & "\wsr2.out"
            Form9.TextBox1.Text = msg3_t03
        ElseIf ListBox2.SelectedIndex = 4 Then
            fn = CurDir & "\i_xy.out"
            Form9.TextBox1.Text = msg3_t04
            png = CurDir & "\picture\3_t04.png" : Form9.Button4.Visible = True
        ElseIf ListBox2.SelectedIndex = 5 Then
            fn = CurDir & "\i_xz.out"
            Form9.TextBox1.Text = msg3_t05
            png = CurDir & "\picture\3_t05.png" : Form9.Button4.Visible = True
        ElseIf ListBox2.SelectedIndex = 6 Then
            fn = CurDir & "\i_yz.out"
            Form9.TextBox1.Text = msg3_t06
            png = CurDir & "\picture\3_t06.png" : Form9.Button4.Visible = True
        ElseIf ListBox2.SelectedIndex = 7 Then
            fn = CurDir & "\i_z045.out"
            Form9.TextBox1.Text = msg3_t07
            png = CurDir & "\picture\3_t07.png" : Form9.Button4.Visible = True
        ElseIf ListBox2.SelectedIndex = 8 Then
            fn = CurDir & "\i_z135.out" : Form9.TextBox1.Text = msg3_t08
            png = CurDir & "\picture\3_t08.png" : Form9.Button4.Visible = True
        ElseIf ListBox2.SelectedIndex = 9 Then
            fn = CurDir & "\a_xy.out"
            Form9.TextBox1.Text = msg3_t09
            png = CurDir & "\picture\3_t09.png" : Form9.Button4.Visible = True
        ElseIf ListBox2.SelectedIndex = 10 Then
            fn = CurDir & "\a_xz.out"
            Form9.TextBox1.Text = msg3_t10
            png = CurDir & "\picture\3_t10.png" : Form9.Button4.Visible = True
        ElseIf ListBox2.SelectedIndex = 11 Then
            fn = CurDir & "\a_yz.out"
            Form9.TextBox1.Text = msg3_t11
            png = CurDir & "\picture\3_t11.png" : Form9.Button4.Visible = True
        ElseIf ListBox2.SelectedIndex = 12 Then
            fn = CurDir & "\a_z045.out"
            Form9.TextBox1.Text = msg3_t12
            png = CurDir & "\picture\3_t12.png" : Form9.Button4.Visible = True
        ElseIf ListBox2.SelectedIndex = 13 Then
            fn = CurDir & "\a_z135.out"
            Form9.TextBox1.Text = msg3_t13
            png = CurDir & "\picture\3_t13.png" : Form9.Button4.Visible = True
        ElseIf ListBox2.SelectedIndex = 14 Then
            fn = CurDir & "\i_far.out"
            Form9.TextBox1.Text = msg3_t14
            Form9.Button4.Visible = True
        ElseIf ListBox2.SelectedIndex = 15 Then
            fn = CurDir & "\eps.out"
            Form9.TextBox1.Text = msg3_t15
            Form9.Button4.Visible = True
        End If
        ' The old image is disposed only after the new one is assigned, so the picture box never
        ' refers to a disposed image. The file is opened a second time only to measure the
        ' picture's size.
        If System.IO.File.Exists(png) = True Then
            Form10.Hide()
            Form10.Show()
            Form10.StartPosition = FormStartPosition.Manual
            Form10.Location = Form9.Location + New Size(395, 0)
            Form10.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form10.PictureBox1.Image
            Form10.PictureBox1.Image = Image.FromFile(png)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using pngStream As New FileStream(png, FileMode.Open, FileAccess.Read), img As Image = Image.FromStream(pngStream)
                ' The height keeps the picture's aspect ratio: a width of 360 and an 800×600
                ' picture give 360 × 600 / 800 = 270.
                Form10.PictureBox1.Height = (Form7.PictureBox1.Width * img.Height) / img.Width
            End Using
            Form10.Height = Form10.PictureBox1.Height + 50
        Else
            ' With no picture, the height is zeroed so that later size sums ignore it, and the
            ' window is hidden.
            Form10.PictureBox1.Height = 0
            Form10.Hide()
        End If
        ' kfrm is set to 3 before Scl9 runs, as in the other viewer handlers of this form.
        kfrm = 3
        Form9.TextBox3.Text = fn
        If System.IO.File.Exists(fn) Then
            Dim sr As StreamReader = New StreamReader(fn)
            Dim fineInfo As FileInfo = New FileInfo(fn)
            ' Above this byte size the user is warned and only the first 2000 lines are shown.
            ' Otherwise the whole file is loaded. Either way the text area gets a fixed height of
            ' 393.
            If fineInfo.Length > 655710878 Then
                System.Windows.Forms.MessageBox.Show(msg1_c17, "Caution", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning)
                Dim txt2 As String = ""
                Dim rw2 As Integer
                For rw2 = 1 To 2000
                    txt2 = txt2 & sr.ReadLine & vbCrLf
                Next
                Form9.RichTextBox1.Text = txt2
            Else
                Form9.RichTextBox1.Text = sr.ReadToEnd
            End If
            Form9.RichTextBox1.Height = 393
            sr.Close()
        Else
            ' A missing file collapses the text area to zero height.
            Form9.RichTextBox1.Text = ""
            Form9.RichTextBox1.Height = 0
        End If
        ' Empty text, from a missing or empty file, hides every action button, including a Button4
        ' turned on above.
        If Form9.RichTextBox1.Text = "" Then
            Form9.Button2.Visible = False
            Form9.CheckBox1.Visible = False
            Form9.Button3.Visible = False
            Form9.Button4.Visible = False
        End If
        Scl9()
        ' The window height follows its parts: with no file it is just the TextBox1 height plus
        ' 75.
        Form9.Height = Form9.TextBox1.Height + Form9.RichTextBox1.Height + 75
    End Sub
    ''' <summary>
    ''' Entering the list expands it to 245 pixels so more entries show. A tooltip appears for 3000
    ''' ms beside the list, 20 pixels below the cursor.
    ''' </summary>
    Private Sub ListBox2_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox2.MouseEnter
        Dim SP As Point = Cursor.Position
        Dim CP As Point = Me.PointToClient(SP)
        Dim X As Integer = CP.X
        Dim Y As Integer = CP.Y
        ToolTip1.Show(msg1_30, Me, ListBox2.Right, Y + 20, 3000)
        ListBox2.Height = 245
    End Sub
    ''' <summary>
    ''' Leaving the list collapses it back to 34 pixels. An empty 30 ms tooltip replaces the one
    ''' shown on entry.
    ''' </summary>
    Private Sub ListBox2_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox2.MouseLeave
        ListBox2.Height = 34
        ToolTip1.Show("", Me, ListBox2.Right, 20, 30)
    End Sub
    ''' <summary>
    ''' Every spin or typed change of G5, including a value set by the loader, flags the settings as
    ''' changed.
    ''' </summary>
    Private Sub NumericUpDown_G5_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_G5.ValueChanged
        Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub
    ''' <summary>
    ''' Help opens only when the value equals the one recorded at the previous double-click, and
    ''' nvalue is updated every time. Trace: nvalue 5 and value 5 opens help; value 6 does not, but
    ''' sets nvalue to 6, so the next double-click at 6 opens it.
    ''' </summary>
    Private Sub NumericUpDown_G5_DoubleClick(sender As Object, e As EventArgs) Handles NumericUpDown_G5.DoubleClick
        If NumericUpDown_G5.Value = nvalue Then
            Form7.Hide()
            Form9.Hide()
            Form10.Hide()
            Form7.Show()
            Form7.StartPosition = FormStartPosition.Manual
            Form7.Location = Me.Location + New Size(277, 0)
            Dim png As String = ""
            png = CurDir & "\picture\4_g04.png" : Form7.TextBox1.Text = msg3_g05
            kfrm = 3
            If System.IO.File.Exists(png) = True Then
                Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
                Dim oldImg As Image = Form7.PictureBox1.Image
                Form7.PictureBox1.Image = Image.FromFile(png)
                If oldImg IsNot Nothing Then oldImg.Dispose()
                Using pngStream As New FileStream(png, FileMode.Open, FileAccess.Read), img As Image = Image.FromStream(pngStream)
                    Form7.PictureBox1.Height = (Form7.PictureBox1.Width * img.Height) / img.Width
                End Using
            Else
                Form7.PictureBox1.Height = 0
            End If
            Scl7()
            ' The help window is sized to its text plus picture plus a fixed 42, so a missing
            ' picture shrinks it to the text alone.
            Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
        End If
        nvalue = Convert.ToInt32(NumericUpDown_G5.Value)
    End Sub
    ''' <summary>
    ''' This is the inverse of the loader's formula, I5 = I5a / 2 / A1. For example, I5a = 2.00 with
    ''' A1 = 4 gives "0.250". A zero A1 returns early to avoid dividing by zero, and text that is
    ''' not yet a number, such as a partly typed value, is ignored.
    ''' </summary>
    Private Sub TextBox_I5a_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBox_I5a.KeyUp
        If Single.Parse(Form1.TextBox_A1.Text) = 0 Then Exit Sub
        Dim i5a As Single
        If Not Single.TryParse(TextBox_I5a.Text, i5a) Then Exit Sub
        TextBox_I5.Text = (i5a / 2 / Single.Parse(Form1.TextBox_A1.Text)).ToString("#0.000")
    End Sub
    ''' <summary>
    ''' Same inverse on the yz side, I6 = I6a / 2 / A2. For example, I6a = 3 with A2 = 3 gives
    ''' "0.500".
    ''' </summary>
    Private Sub TextBox_I6a_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBox_I6a.KeyUp
        If Single.Parse(Form1.TextBox_A2.Text) = 0 Then Exit Sub
        Dim i6a As Single
        If Not Single.TryParse(TextBox_I6a.Text, i6a) Then Exit Sub
        TextBox_I6.Text = (i6a / 2 / Single.Parse(Form1.TextBox_A2.Text)).ToString("#0.000")
    End Sub
    ''' <summary>
    ''' Checking pins I5 to 1.0, the value the loader treats as checkbox mode, and locks I5a and I7.
    ''' Unchecking recomputes I5 from I5a when A1 is non-zero. For example, I5a = 2.00 with A1 = 4
    ''' gives "0.250". Either way the change is flagged on Run.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            TextBox_I5.Text = "1.0"
            TextBox_I5a.Enabled = False
            TextBox_I7.Enabled = False
        Else
            TextBox_I5a.Enabled = True
            TextBox_I7.Enabled = True
            If Single.Parse(Form1.TextBox_A1.Text) <> 0 Then
                TextBox_I5.Text = (Single.Parse(TextBox_I5a.Text) / 2 / Single.Parse(Form1.TextBox_A1.Text)).ToString("#0.000")
            End If
        End If
        Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub
    ''' <summary>
    ''' Mirror of CheckBox1 for the yz side: 1.0 pins I6 and locks I6a and I8. Unchecking recomputes
    ''' I6 from I6a and A2.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            TextBox_I6.Text = "1.0"
            TextBox_I6a.Enabled = False
            TextBox_I8.Enabled = False
        Else
            TextBox_I6a.Enabled = True
            TextBox_I8.Enabled = True
            If Single.Parse(Form1.TextBox_A2.Text) <> 0 Then
                TextBox_I6.Text = (Single.Parse(TextBox_I6a.Text) / 2 / Single.Parse(Form1.TextBox_A2.Text)).ToString("#0.000")
            End If
        End If
        Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub
    ''' <summary>
    ''' Opens the help window for I5a with its picture and text, laid out the same way as the G5
    ''' help.
    ''' </summary>
    Private Sub TextBox_I5a_DoubleClick(sender As Object, e As EventArgs) Handles TextBox_I5a.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Size(277, 0)
        Dim png As String = ""
        png = CurDir & "\picture\3_i05.png"
        If System.IO.File.Exists(png) = True Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(png)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using pngStream As New FileStream(png, FileMode.Open, FileAccess.Read), img As Image = Image.FromStream(pngStream)
                Form7.PictureBox1.Height = (Form7.PictureBox1.Width * img.Height) / img.Width
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg3_i05
        kfrm = 3
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub
    ''' <summary>
    ''' Owner-draw for the output list: the selected entry gets a PeachPuff background and the
    ''' others white. Text is always black in a regular-weight copy of the item font, and the Using
    ''' blocks dispose the brush and font after each item.
    ''' </summary>
    Private Sub ListBox2_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBox2.DrawItem
        'アイテムの背景を描く
        e.DrawBackground()
        If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
            e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        Else
            e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        End If
        Using fore As SolidBrush = New SolidBrush(Color.Black)
            Using newFont As Font = New Font(e.Font, FontStyle.Regular)
                e.Graphics.DrawString(Me.ListBox2.Items(e.Index), newFont, fore, e.Bounds.X, e.Bounds.Y)
            End Using
        End Using
        e.DrawFocusRectangle()
        ''フォーカスの大きさを仮定する長方形を描く
    End Sub
    ''' <summary>
    ''' Same owner-draw as ListBox2, applied to the G4 list.
    ''' </summary>
    Private Sub ListBox_G4_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBox_G4.DrawItem
        e.DrawBackground()
        If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
            e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        Else
            e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        End If
        Using fore As SolidBrush = New SolidBrush(Color.Black)
            Using newFont As Font = New Font(e.Font, FontStyle.Regular)
                e.Graphics.DrawString(Me.ListBox_G4.Items(e.Index), newFont, fore, e.Bounds.X, e.Bounds.Y)
            End Using
        End Using
        e.DrawFocusRectangle()
    End Sub
    ''' <summary>
    ''' Same rule as I2: a lone "-" does not flag a change, and any other text does.
    ''' </summary>
    Private Sub TextBox_I1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox_I1.TextChanged
        If TextBox_I1.Text <> "-" Then
            Run.BackColor = Color.FromArgb(255, 192, 192)
        End If
    End Sub
    ''' <summary>
    ''' The same "-" rule applies to I6a. Its KeyUp handler separately keeps I6 in step.
    ''' </summary>
    Private Sub TextBox_I6a_TextChanged(sender As Object, e As EventArgs) Handles TextBox_I6a.TextChanged
        If TextBox_I6a.Text <> "-" Then
            Run.BackColor = Color.FromArgb(255, 192, 192)
        End If
    End Sub
    ''' <summary>
    ''' Help for I6a, laid out like the I5a help but with its own picture and text.
    ''' </summary>
    Private Sub TextBox_I6a_DoubleClick(sender As Object, e As EventArgs) Handles TextBox_I6a.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Size(277, 0)
        Dim png As String = ""
        png = CurDir & "\picture\3_i06.png"
        If System.IO.File.Exists(png) = True Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(png)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using pngStream As New FileStream(png, FileMode.Open, FileAccess.Read), img As Image = Image.FromStream(pngStream)
                Form7.PictureBox1.Height = (Form7.PictureBox1.Width * img.Height) / img.Width
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg3_i06
        kfrm = 3
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub
End Class
