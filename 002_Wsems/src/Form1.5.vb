' Shows help popups and loads data files into the main form's lists. Double-clicking a help text
' box opens Form7 beside this form with an optional picture and a message, resized to fit.
' Transfer_Click picks a file whose name pattern depends on the ListBox1 index, then reads it top
' to bottom: fixed header lines fill the A and S boxes, and "*"-ended sections fill the M, L and F
' lists. The remaining lines fill B, and the plane choices and input boxes are then enabled by
' whether A1 or A2 is zero. The companion form's Run and Transfer buttons stay disabled while the
' load runs.
Option Explicit On
Imports System
Imports System.IO
Imports System.Text
Imports System.Drawing.Imaging


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Edits reveal Add_L0 only while Cancel_L is showing, so a change made during a cancelable
    ''' edit can be added.
    ''' </summary>
    Private Sub TextBox_L4_TextChanged(sender As Object, e As EventArgs)
        If Cancel_L.Visible = True Then
            Add_L0.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Help for L5: the other popups are hidden first so only Form7 shows, placed 528 pixels to the
    ''' right of this form's top-left corner.
    ''' </summary>
    Private Sub TextBox_L5_doubleclick(sender As Object, e As EventArgs)
        Form7.Hide() : Form9.Hide() : Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Size(528, 0)
        Dim caption01_file As String

        ' The path is built from the process's current directory, not the executable's folder, so
        ' the picture is found only if the working directory holds a "picture" subfolder.
        caption01_file = CurDir() & "\picture\1_l05.png"
        If File.Exists(caption01_file) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            ' The new image is assigned before the old one is disposed, so the PictureBox never
            ' holds a disposed image and the old bitmap's resources are freed.
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(caption01_file)
            If oldImg IsNot Nothing Then oldImg.Dispose()

            ' The file is opened a second time only to read its size; the height follows the
            ' aspect ratio, e.g. width 500 and an 800x400 image give 500*400/800 = 250.
            Using fs As New IO.FileStream(caption01_file, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = (Form7.PictureBox1.Width * img.Height) / img.Width
            End Using
        Else
            ' With no picture file the box collapses to zero height, so the popup shows only text.
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg1_l05
        ' kfrm is set to 1 before Scl7 is called; every help handler here keeps this order.
        kfrm = 1
        Scl7()
        ' The height is taken after Scl7 has run, so it uses TextBox1's height as it is then, plus
        ' a fixed 42 pixels; e.g. text 120 and picture 250 give 412.
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub TextBox_L5_TextChanged(sender As Object, e As EventArgs)
        If Cancel_L.Visible = True Then
            Add_L0.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Help for L6: the same steps as for L5, using 1_l06.png and msg1_l06.
    ''' </summary>
    Private Sub TextBox_L6_doubleclick(sender As Object, e As EventArgs)
        Form7.Hide() : Form9.Hide() : Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Size(528, 0)
        Dim caption01_file As String

        caption01_file = CurDir() & "\picture\1_l06.png"
        If File.Exists(caption01_file) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(caption01_file)
            If oldImg IsNot Nothing Then oldImg.Dispose()

            Using fs As New IO.FileStream(caption01_file, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = (Form7.PictureBox1.Width * img.Height) / img.Width
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg1_l06
        kfrm = 1
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub TextBox_L6_TextChanged(sender As Object, e As EventArgs)
        If Cancel_L.Visible = True Then
            Add_L0.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Help for L7: the same steps as for L5, using 1_l07.png and msg1_l07.
    ''' </summary>
    Private Sub TextBox_L7_doubleclick(sender As Object, e As EventArgs)
        Form7.Hide() : Form9.Hide() : Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Size(528, 0)
        Dim caption01_file As String

        caption01_file = CurDir() & "\picture\1_l07.png"
        If File.Exists(caption01_file) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(caption01_file)
            If oldImg IsNot Nothing Then oldImg.Dispose()

            Using fs As New IO.FileStream(caption01_file, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = (Form7.PictureBox1.Width * img.Height) / img.Width
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg1_l07
        kfrm = 1
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    Private Sub TextBox_L7_TextChanged(sender As Object, e As EventArgs)
        If Cancel_L.Visible = True Then
            Add_L0.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Help for L8: the same steps as for L5, using 1_l08.png and msg1_l08.
    ''' </summary>
    Private Sub TextBox_L8_doubleclick(sender As Object, e As EventArgs)
        Form7.Hide() : Form9.Hide() : Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Size(528, 0)
        Dim caption01_file As String

        caption01_file = CurDir() & "\picture\1_l08.png"
        If File.Exists(caption01_file) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(caption01_file)
            If oldImg IsNot Nothing Then oldImg.Dispose()

            Using fs As New IO.FileStream(caption01_file, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = (Form7.PictureBox1.Width * img.Height) / img.Width
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg1_l08
        kfrm = 1
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub


    Private Sub TextBox_L8_TextChanged(sender As Object, e As EventArgs)
        If Cancel_L.Visible = True Then
            Add_L0.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Opens Form5 for the list entry selected in ListBox_M2 after setting knk to 0 and checking
    ''' RadioButton_M2, then calls Nk_read, which runs once that state is set.
    ''' </summary>
    Private Sub Button_M2_Click(sender As Object, e As EventArgs)
        knk = 0
        RadioButton_M2.Checked = True
        Form5.Show()
        Form5.TextBox_name.Text = CStr(ListBox_M2.SelectedItem)
        Nk_read()
    End Sub

    ''' <summary>
    ''' Opens Form6 with the draw button hidden and proposes the next number as the last ListBox_F2
    ''' item plus one.
    ''' </summary>
    Private Sub Button_F2_Click(sender As Object, e As EventArgs)
        ksb = 0
        Form6.Show()
        Form6.Button_draw.Visible = False

        If ListBox_F2.Items.Count > 0 Then
            ' The item is an Object, so VB converts it to a number before adding; a last item of
            ' "5" gives 6. An empty list starts at 1.
            Form6.TextBox_sb1.Text = ListBox_F2.Items.Item(ListBox_F2.Items.Count - 1) + 1
        Else
            Form6.TextBox_sb1.Text = 1
        End If

        Form6.RadioButton_sb1.Checked = True
        Sub_read()
    End Sub

    ''' <summary>
    ''' Loads a structure data file chosen by the user and sets up the form from it; any read or
    ''' parse failure is caught and shown as msg1_c08.
    ''' </summary>
    Private Sub Transfer_Click(sender As Object, e As EventArgs)
        Dim txt As String
        Dim txtb As String
        ' Holds the space-separated tokens of one line from index 1; index 0 is not used.
        Dim st01(0 To 100) As String
        Dim i As Integer
        Dim ia As Integer
        Dim ib As Integer
        Dim ii As Integer
        Cursor.Current = Cursors.WaitCursor
        Form7.Hide() : Form9.Hide() : Form10.Hide()

        ' The companion form for the data type (0 is Form2, 1 is Form3, anything else is Form4)
        ' loses Run and Transfer during the load; both are re-enabled near the end.
        If ListBox1.SelectedIndex = 0 Then
            Form2.Run.Enabled = False
            Form2.Transfer.Enabled = False
        ElseIf ListBox1.SelectedIndex = 1 Then
            Form3.Run.Enabled = False
            Form3.Transfer.Enabled = False
        Else
            Form4.Run.Enabled = False
            Form4.Transfer.Enabled = False
        End If

        ' The file pattern follows the type: index 0 or none selected is wsf*.dat, 1 is wsr*.dat,
        ' and any other index is wsb*.dat. The dialog title follows the English/Japanese radio
        ' button.
        If ListBox1.SelectedIndex <= 0 Then
            With OpenFileDialog1
                If RadioButton_E.Checked Then
                    .Title = "File selection"
                Else
                    .Title = "ファイルの選択"
                End If

                .CheckFileExists = True
                .RestoreDirectory = True
                .Filter = "File pattern (wsf*.dat)|wsf*.dat"
                .FileName = ""
            End With
        ElseIf ListBox1.SelectedIndex = 1 Then
            With OpenFileDialog1
                If RadioButton_E.Checked Then
                    .Title = "File selection"
                Else
                    .Title = "ファイルの選択"
                End If

                .CheckFileExists = True
                .RestoreDirectory = True
                .Filter = "File pattern (wsr*.dat)|wsr*.dat"
                .FileName = ""
            End With
        Else
            With OpenFileDialog1
                If RadioButton_E.Checked Then
                    .Title = "File selection"
                Else
                    .Title = "ファイルの選択"
                End If

                .CheckFileExists = True
                .RestoreDirectory = True
                .Filter = "File pattern (wsb*.dat)|wsb*.dat"
                .FileName = ""
            End With
        End If

        Try
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                ' tpth keeps the full path in a form-level field.
                tpth = OpenFileDialog1.FileName

                khmx = 0
                TextBox_trns.Text = ""
                ' Scans backward for the last backslash and shows only the file name; for
                ' "C:\d\wsf1.dat" the match at i = 8 gives Mid(tpth, 6, 8) = "wsf1.dat".
                For i = 1 To Len(tpth) - 1
                    If Mid(tpth, Len(tpth) - i, 1) = "\" Then
                        TextBox_trns.Text = CStr(Mid(tpth, Len(tpth) - i + 1, i))
                        Exit For
                    End If
                Next

                ' FileShare.ReadWrite lets the file be read while another process has it open for
                ' writing; the text is decoded as Shift_JIS.
                Dim fs4 As New FileStream(tpth, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Dim enc4 As Encoding = Encoding.GetEncoding("shift_jis")
                Dim stv4 As New StreamReader(fs4, enc4)

                If ListBox1.SelectedIndex <= 0 Then
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    Dim words() As String = Split(txt, " ")
                    i = 1
                    For Each word As String In words
                        If word <> "" Then
                            st01(i) = word
                            i = i + 1
                        End If
                    Next word
                    TextBox_A1.Text = st01(1)
                    TextBox_A2.Text = st01(2)
                    TextBox_A3.Text = st01(3)
                    TextBox_A4.Text = st01(4)
                ElseIf ListBox1.SelectedIndex = 1 Then
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    Dim words() As String = Split(txt, " ")
                    i = 1
                    For Each word As String In words
                        If word <> "" Then
                            st01(i) = word
                            i = i + 1
                        End If
                    Next word
                    TextBox_A1.Text = st01(1)
                    TextBox_A2.Text = st01(2)
                    TextBox_A3.Text = st01(3)
                    TextBox_A4.Text = st01(4)
                Else
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    Dim words() As String = Split(txt, " ")
                    i = 1
                    For Each word As String In words
                        If word <> "" Then
                            st01(i) = word
                            i = i + 1
                        End If
                    Next word
                    TextBox_A1.Text = st01(1)
                    TextBox_A2.Text = st01(2)
                    TextBox_A3.Text = st01(3)
                    TextBox_A4.Text = st01(4)
                End If

                If ListBox1.SelectedIndex <= 0 Then
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                ElseIf ListBox1.SelectedIndex = 1 Then
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                Else
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                    txt = stv4.ReadLine()
                End If
                Dim word2() As String = Split(txt, " ")
                i = 1
                For Each word As String In word2
                    If word <> "" Then
                        st01(i) = word
                        i = i + 1
                    End If
                Next word
                TextBox_S1.Text = st01(1)
                TextBox_S2.Text = st01(2)
                TextBox_S3.Text = st01(3)
                TextBox_S4.Text = st01(4)
                ' The first of these two lines is discarded; the second is the first M row. Rows
                ' are appended until a line starting with "*".
                txt = stv4.ReadLine()
                txt = stv4.ReadLine()
                HScrolledListBox_M.Items.Clear()
                i = 0
                ' An empty line or the end of the file makes the Substring or the null text throw,
                ' which lands in the outer Catch and stops the load.
                Do While txt.Substring(0, 1) <> "*"
                    HScrolledListBox_M.Items.Insert(i, txt)
                    txt = stv4.ReadLine()
                    i = i + 1
                Loop

                ' The line after the M terminator begins the L section, which ends the same way.
                txt = stv4.ReadLine()
                HScrolledListBox_L.Items.Clear()
                i = 0
                Do While txt.Substring(0, 1) <> "*"
                    HScrolledListBox_L.Items.Insert(i, txt)
                    txt = stv4.ReadLine()
                    i = i + 1
                Loop

                txt = stv4.ReadLine()
                HScrolledListBox_F.Items.Clear()
                ListBox_Fd.Items.Clear()
                i = 0
                ' For each F row, the 5 characters at columns 10 to 14 go to ListBox_Fd in step
                ' with the row, with "0" when blank; a row shorter than 14 characters throws into
                ' the outer Catch.
                Do While txt.Substring(0, 1) <> "*"
                    HScrolledListBox_F.Items.Insert(i, txt)
                    If txt.Substring(9, 5).Trim = "" Then
                        ListBox_Fd.Items.Insert(i, "0")
                    Else
                        ListBox_Fd.Items.Insert(i, txt.Substring(9, 5))
                    End If
                    txt = stv4.ReadLine()
                    i = i + 1
                Loop

                ' The B section runs to the end of the file. A line starting with "c" is stored as
                ' just "c" with no fields, and an empty line ends the section.
                HScrolledListBox_B.Items.Clear()
                ListBox_Bd.Items.Clear()
                i = 0
                ib = 0
                Do While stv4.Peek() > -1

                    txt = stv4.ReadLine()
                    Try
                        If txt.Substring(0, 1) = "c" Then
                            txt = "c"
                            GoTo 10
                        End If
                    Catch ex As ArgumentOutOfRangeException
                        Exit Do
                    End Try

                    ia = 0
                    ' Cuts 5-character fields from column 26 on until the line runs out, at most
                    ' 101 fields. A 37-character line yields fields at 25 and 30; the 2 trailing
                    ' characters are dropped because Substring(35, 5) throws.
                    Do
                        Try
                            txtb = txt.Substring(25 + 5 * ia, 5)
                            ListBox_Bd.Items.Insert(ib, txtb)
                            ' ib is never reset per line, so ListBox_Bd is one flat list of the
                            ' fields of every B line in order.
                            ib = ib + 1
                        Catch ex As ArgumentOutOfRangeException
                            Exit Do
                        End Try
                        ia = ia + 1
                        If ia > 100 Then Exit Do
                    Loop
10:                 HScrolledListBox_B.Items.Insert(i, txt)
                    i = i + 1
                Loop

                stv4.Dispose()
                Button_draw.BackColor = Color.FromArgb(255, 192, 192)


            End If

        Catch ex As Exception
            ' After any failure, or a cancelled dialog, execution continues below with whatever
            ' the A boxes already hold.
            MessageBox.Show(msg1_c08, "Caution", MessageBoxButtons.OK)
        End Try

        ' All three planes start enabled and checked; the A2 and A1 checks below then turn off
        ' those that do not apply.
        RadioButton_xy.Enabled = True : RadioButton_xy.Checked = True
        RadioButton_yz.Enabled = True : RadioButton_yz.Checked = True
        RadioButton_xz.Enabled = True : RadioButton_xz.Checked = True
        txt = TextBox_A2.Text
        Try
            ' The format rounds to four decimals, so 0.00001 formats as "0.0" and counts as zero.
            ' Non-numeric text throws InvalidCastException and the method returns before the
            ' companion form's buttons are re-enabled.
            Dim angle As String = CType(txt, Single).ToString("##0.0###").Trim

            ' A zero A2 leaves only the xz plane and disables the odd-numbered F and L inputs from
            ' 3 to 7.
            If Single.Parse(angle) = 0.0! Then
                RadioButton_yz.Enabled = False : RadioButton_yz.Checked = False
                RadioButton_xz.Enabled = True : RadioButton_xz.Checked = True
                RadioButton_xy.Enabled = False : RadioButton_xy.Checked = False

                TextBox_F3.Enabled = False
                TextBox_F5.Enabled = False
                TextBox_F7.Enabled = False

                TextBox_L3.Enabled = False
                TextBox_L5.Enabled = False
                TextBox_L7.Enabled = False
            Else
                RadioButton_yz.Enabled = True : RadioButton_yz.Checked = True

                TextBox_F3.Enabled = True
                TextBox_F5.Enabled = True
                TextBox_F7.Enabled = True

                TextBox_L3.Enabled = True
                TextBox_L5.Enabled = True
                TextBox_L7.Enabled = True
            End If
        Catch ex As InvalidCastException
            MessageBox.Show(msg1_c08, "Caution", MessageBoxButtons.OK)
            Exit Sub
        End Try

        txt = TextBox_A1.Text
        Try
            Dim angle As String = CType(txt, Single).ToString("##0.0###").Trim
            ' A1 is checked after A2, so when both are zero the final state is yz only. A zero A1
            ' disables the even-numbered F and L inputs.
            If Single.Parse(angle) = 0.0! Then
                RadioButton_xz.Enabled = False : RadioButton_xz.Checked = False
                RadioButton_yz.Enabled = True : RadioButton_yz.Checked = True
                RadioButton_xy.Enabled = False : RadioButton_xy.Checked = False

                TextBox_F2.Enabled = False
                TextBox_F4.Enabled = False
                TextBox_F6.Enabled = False

                TextBox_L2.Enabled = False
                TextBox_L4.Enabled = False
                TextBox_L6.Enabled = False
            Else
                RadioButton_xz.Enabled = True : RadioButton_xz.Checked = True

                TextBox_F2.Enabled = True
                TextBox_F4.Enabled = True
                TextBox_F6.Enabled = True

                TextBox_L2.Enabled = True
                TextBox_L4.Enabled = True
                TextBox_L6.Enabled = True
            End If
        Catch ex As InvalidCastException
            MessageBox.Show(msg1_c08, "Caution", MessageBoxButtons.OK)
            Exit Sub
        End Try

        Dim isw As Boolean = RadioButton_xy.Enabled
        ' ii is a local that the Check_ methods are not given, so it is 0 at each use: the first
        ' row of every non-empty list is selected and NumericUpDown_xy is set to "1".
        ii = 0
        Check_M()
        If HScrolledListBox_M.Items.Count > 0 Then HScrolledListBox_M.SelectedIndex = ii
        TextBox_B.Text = ""
        ii = 0
        Check_B()
        NumericUpDown_xy.Text = CStr(ii + 1)
        If HScrolledListBox_B.Items.Count > 0 Then HScrolledListBox_B.SelectedIndex = ii
        ii = 0
        Check_F()
        If HScrolledListBox_F.Items.Count > 0 Then HScrolledListBox_F.SelectedIndex = ii
        ii = 0
        Check_L()
        If HScrolledListBox_L.Items.Count > 0 Then HScrolledListBox_L.SelectedIndex = ii

        ' M is checked and selected again after F and L have been processed.
        ii = 0
        Check_M()
        If HScrolledListBox_M.Items.Count > 0 Then HScrolledListBox_M.SelectedIndex = ii

        ' Sa_check runs before the companion form's buttons are re-enabled, and Strct runs last,
        ' after every list has a selection.
        Sa_check()
        If ListBox1.SelectedIndex = 0 Then
            Form2.Run.Enabled = True
            Form2.Transfer.Enabled = True
        ElseIf ListBox1.SelectedIndex = 1 Then
            Form3.Run.Enabled = True
            Form3.Transfer.Enabled = True
        Else
            Form4.Run.Enabled = True
            Form4.Transfer.Enabled = True
        End If

        Strct()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub HscrolledListBox_L_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub HScrolledListBox_F_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Shifts HScrolledListBox_Ld left by the scroll offset so it stays lined up with the list; an
    ''' offset of 30 gives Left = -30. The three handlers below do the same for their own controls.
    ''' </summary>
    Private Sub HScrolledListBox_L_Scroll(Sender As Object, HValue As Integer, e As ScrollEventArgs)
        HScrolledListBox_Ld.Left = -HValue
    End Sub

    Private Sub HScrolledListBox_F_Scroll(Sender As Object, HValue As Integer, e As ScrollEventArgs)
        HScrolledListBox_Fd.Left = -HValue
    End Sub

    Private Sub HScrolledListBox_B_Scroll(Sender As Object, HValue As Integer, e As ScrollEventArgs)
        HScrolledListBox_Bd.Left = -HValue
    End Sub

    Private Sub HScrolledListBox_M_Scroll(Sender As Object, Hvalue As Integer, e As ScrollEventArgs)
        HScrolledListBox_Md.Left = -Hvalue
    End Sub

    ''' <summary>
    ''' Changing the data type hides every popup and companion form, because what they show belongs
    ''' to the previous type.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs)
        Form7.Hide() : Form9.Hide() : Form10.Hide()

        Form2.Hide()
        Form3.Hide()
        Form4.Hide()

        ' Checks the other language button and then the current one again, so the language ends
        ' where it was but each button's checked state changes.
        If RadioButton_J.Checked = True Then
            RadioButton_E.Checked = True : RadioButton_J.Checked = True
        Else
            RadioButton_J.Checked = True : RadioButton_E.Checked = True
        End If

        ' NumericUpDown_Bp is kept only for index 2 and is reset to 0 for any other type.
        If ListBox1.SelectedIndex <> 2 Then NumericUpDown_Bp.Value = 0.0
    End Sub

    ''' <summary>
    ''' Help for A1: the picture depends on the data type, and types 1 and 2 share 1_a05.png. With
    ''' no type selected the path stays empty, so the text-only branch runs.
    ''' </summary>
    Private Sub TextBox_A1_doubleClick(sender As Object, e As EventArgs)
        Form7.Hide() : Form9.Hide() : Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Size(528, 0)

        Dim caption01_file As String = ""
        If ListBox1.SelectedIndex = 0 Then
            caption01_file = CurDir() & "\picture\1_a01.png"
        ElseIf ListBox1.SelectedIndex = 1 Then
            caption01_file = CurDir() & "\picture\1_a05.png"
        ElseIf ListBox1.SelectedIndex = 2 Then
            caption01_file = CurDir() & "\picture\1_a05.png"
        End If

        If File.Exists(caption01_file) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(caption01_file)
            If oldImg IsNot Nothing Then oldImg.Dispose()

            Using fs As New IO.FileStream(caption01_file, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = (Form7.PictureBox1.Width * img.Height) / img.Width
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg1_a01
        kfrm = 1
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

End Class
