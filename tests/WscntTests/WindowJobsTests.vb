Imports System.Drawing
Imports System.Drawing.Printing
Imports Wscnt

' Form1's window jobs, started as the program starts it (its default instance, then Load) and
' driven through its controls. Data: three 4x3 frames whose high half moves left -> right -> middle.
Public Class WindowJobsTests
    Implements IDisposable

    ''' <summary>
    ''' The process id in the folder name keeps test processes started at the same time from sharing
    ''' files.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "wscnttest" & Process.GetCurrentProcess().Id)
    Private ReadOnly data As String = Path.Combine(dir, "i_xy.out")
    Private ReadOnly exePth As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "wscnt.pth")
    ''' <summary>
    ''' Kept so that Dispose can return to the starting directory before deleting the folder, in
    ''' case a test left the current directory inside it.
    ''' </summary>
    Private ReadOnly cwd As String = Directory.GetCurrentDirectory()
    Private ReadOnly f As Form1
    ''' <summary>
    ''' Texts of the modal windows that Answer met, in order. A window without a msgbox_text field
    ''' adds Nothing.
    ''' </summary>
    Private ReadOnly said As New List(Of String)

    Sub New()
        Directory.CreateDirectory(dir)
        File.Delete(exePth)
        ' Frame 1's high half is on the left, frame 2's on the right, and frame 3's in the middle.
        Frames(data, "1 1 0 0", "0 0 1 1", "0 1 1 0")
        f = Wscnt.My.MyProject.Forms.Form1
        f.Show()
        Application.DoEvents()
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        For Each w In Application.OpenForms.Cast(Of Form).Reverse().ToArray()
            w.Close()
        Next
        Directory.SetCurrentDirectory(cwd)
        Directory.Delete(dir, True)
        File.Delete(exePth)
    End Sub

    ' Writes a *.out file of 4x3 frames, each row of a frame being the given row.
    Private Sub Frames(file As String, ParamArray rows() As String)
        Dim s As New List(Of String)
        For i = 0 To rows.Length - 1
            ' Only the first frame's header carries the two extra fields, 0 0; the later headers
            ' have four fields.
            s.Add(If(i = 0, "4 3 3.0 2.0 0 0", "4 3 3.0 2.0"))
            s.AddRange({rows(i), rows(i), rows(i)})
        Next
        s.Add("c")
        ' Lines are joined with line feeds and end with the c end marker, so the file reads as
        ' finished.
        IO.File.WriteAllText(file, String.Join(vbLf, s) & vbLf)
    End Sub

    ' Raises a control's protected On<name> as a user's mouse would.
    Private Sub Raise(c As Control, name As String, e As EventArgs)
        ' The method is looked up on Control, so only the protected handlers that Control itself
        ' declares can be raised.
        GetType(Control).GetMethod("On" & name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>
    ''' Runs the message loop every 20 ms until done holds or ms pass (10 s by default). A timeout
    ''' does not fail the test; the caller's asserts decide.
    ''' </summary>
    Private Sub Pump(done As Func(Of Boolean), Optional ms As Integer = 10000)
        Dim t = Environment.TickCount
        Do Until done() OrElse Environment.TickCount - t > ms
            Application.DoEvents() : Threading.Thread.Sleep(20)
        Loop
    End Sub

    ' Answers the next modal window: a file dialog gets the file name and is accepted, anything
    ' else (a message box) is closed.
    Private Function Answer(Optional file As String = Nothing) As Timer
        ' A WinForms timer ticks on the UI thread, and a modal window's message loop keeps it
        ' ticking while the test is blocked inside the click that opened that window.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each w As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If Not w.Modal Then Continue For
                                   said.Add(CStr(w.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(w)))
                                   ' An editable combo box marks the file-name box of a file
                                   ' dialog; a message box has none.
                                   Dim name = w.Controls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                   ' Or, not OrElse: both tests are evaluated, and either one
                                   ' closes the window.
                                   If name Is Nothing Or file Is Nothing Then w.Close() : Continue For
                                   name.Text = file
                                   w.AcceptButton.PerformClick()
                               Next
                           End Sub
        t.Start()
        ' Callers wrap the timer in Using, so it is disposed, and stops, once the click has
        ' returned.
        Return t
    End Function

    ' Pixels of the picture in the column range [x0, x1) (fractions of its width) that pass the test.
    Private Function Count(img As Image, x0 As Double, x1 As Double, test As Func(Of Color, Boolean)) As Integer
        Dim b = DirectCast(img, Bitmap), n = 0
        ' Every column in the range is checked, but only every second row. For a 400-pixel-wide
        ' image, 0 to 0.4 covers columns 0 to 159.
        For x = CInt(x0 * b.Width) To CInt(x1 * b.Width) - 1
            For y = 0 To b.Height - 1 Step 2
                If test(b.GetPixel(x, y)) Then n += 1
            Next
        Next
        Return n
    End Function

    ''' <summary>
    ''' Strong red with little green or blue, the colour the starting map uses for high values.
    ''' </summary>
    Private Shared ReadOnly Red As Func(Of Color, Boolean) = Function(c) c.R > 200 And c.G < 80 And c.B < 80

    Private Sub Draw(Optional file As String = Nothing)
        f.CheckBox1c.Checked = False          'no height meter: its red top would count
        f.TextBox1a.Text = If(file, data)
        f.Button_draw.PerformClick()
        Application.DoEvents()
    End Sub

    <Fact>
    Sub Start_shows_the_control_column_with_the_licence_limited_patterns()
        Assert.True(f.Visible)
        ' 412 is the width of the control column alone, with the picture panel starting at 400.
        Assert.Equal(412, f.Width)
        Assert.Equal({"i_x?.out", "i_xz_t.out", "m_x?.out", "i_far.out"}, {f.TextBox_a.Text, f.TextBox_b.Text, f.TextBox_c.Text, f.TextBox_d.Text})
        Assert.True(f.TextBox_a.ReadOnly)
        Assert.Equal(Color.FromArgb(255, 192, 192), f.Label1a.BackColor)
        Assert.True(f.RadioButton6.Checked And f.RadioButton_a.Checked And f.RadioButton_E.Checked)
        Assert.Equal(400, f.Panel_P.Left)
    End Sub

    <Fact>
    Sub Browsing_to_a_folder_and_picking_a_file_fills_the_chosen_set()
        ' A click on set b's label makes b the chosen set, so the file picked below lands in
        ' TextBox1b and not in set a's box.
        Raise(f.Label1b, "Click", EventArgs.Empty)
        f.DirListBox1.Path = dir
        ' Only files matching the chosen pattern are listed; at start that pattern is i_x?.out.
        Assert.Equal({"i_xy.out"}, f.FileListBox1.Items.Cast(Of String).ToArray())
        f.FileListBox1.SelectedIndex = 0
        Assert.Equal(dir & "\i_xy.out", f.TextBox1b.Text)
        Assert.Equal("", f.TextBox1a.Text)
        ' Another pattern shows the overlay files.
        IO.File.WriteAllText(Path.Combine(dir, "m_xy.out"), "")
        ' Pattern c, m_x?.out, lists the new overlay file and drops i_xy.out.
        f.RadioButton_c.Checked = True
        Assert.Equal({"m_xy.out"}, f.FileListBox1.Items.Cast(Of String).ToArray())
    End Sub

    <Fact>
    Sub Draw_and_the_frame_buttons_paint_the_chosen_frame()
        Draw()
        Dim img = f.PictureBoxA.Image
        Assert.NotNull(img)
        ' Frame 1's high half is on the left: plenty of red in the left 40% of the width and none
        ' in the right 40%.
        Assert.True(Count(img, 0, 0.4, Red) > 1000)
        Assert.Equal(0, Count(img, 0.6, 1, Red))
        ' Draw saved its settings both beside the program and in the data folder.
        Assert.True(IO.File.Exists(exePth) And IO.File.Exists(Path.Combine(dir, "wscnt.pth")))
        ' Button8b steps to frame 2, whose high half is on the right; Button8a steps back to frame
        ' 1.
        f.Button8b.PerformClick()
        Assert.Equal("2", f.TextBox4.Text)
        Assert.Equal(0, Count(f.PictureBoxA.Image, 0, 0.4, Red))
        Assert.True(Count(f.PictureBoxA.Image, 0.6, 1, Red) > 1000)
        f.Button8a.PerformClick()
        Assert.Equal("1", f.TextBox4.Text)
        Assert.True(Count(f.PictureBoxA.Image, 0, 0.4, Red) > 1000)
    End Sub

    <Fact>
    Sub Draw_options_change_the_colours()
        f.RadioButton5.Checked = True         'white to black
        Draw()
        ' A white-to-black map draws no red; the high half shows as near-black instead.
        Assert.Equal(0, Count(f.PictureBoxA.Image, 0, 1, Red))
        Assert.True(Count(f.PictureBoxA.Image, 0, 0.4, Function(c) c.R < 40 And c.G < 40 And c.B < 40) > 1000)
        ' A set without a file name says so, instead of drawing the set before's file.
        Raise(f.Label1b, "Click", EventArgs.Empty)
        Using Answer()
            f.Button_draw.PerformClick()
        End Using
        Assert.Equal({f.msg_c3}, said)
        Assert.Null(f.PictureBoxB.Image)
        Raise(f.Label1a, "Click", EventArgs.Empty)
        ' A missing file paints nothing and says so.
        f.TextBox1a.Text = data & "x"
        Using Answer()
            f.Button_draw.PerformClick()
        End Using
        Assert.Null(f.PictureBoxA.Image)
        Assert.True(f.Button_draw.Enabled)
    End Sub

    <Fact>
    Sub Overlay_draws_lines_of_its_own_file_and_drops_a_file_of_another_size()
        f.RadioButton5.Checked = True
        f.ComboBox1.Text = "Red"
        Frames(Path.Combine(dir, "m_xy.out"), "0 1 1 0")
        f.TextBox6a.Text = Path.Combine(dir, "m_xy.out")
        f.CheckBox6a.Checked = True
        Draw()
        Assert.True(Count(f.PictureBoxA.Image, 0, 1, Red) > 50)
        ' A 5x3 overlay no longer fits the 4x3 data. Draw shows a message, unchecks the overlay
        ' box and draws no red lines.
        IO.File.WriteAllText(Path.Combine(dir, "m_xy.out"), "5 3" & vbLf & "1 1 1 1 1" & vbLf & "1 1 1 1 1" & vbLf & "1 1 1 1 1" & vbLf & "c" & vbLf)
        Using Answer()
            f.Button_draw.PerformClick()
        End Using
        Assert.False(f.CheckBox6a.Checked)
        Assert.Equal(0, Count(f.PictureBoxA.Image, 0, 1, Red))
    End Sub

    <Fact>
    Sub Stream_runs_to_the_last_frame_and_Cycle_runs_until_Stop()
        ' A checked CheckBox1 streams the frames on the background worker; it stops at frame 3 and
        ' unchecks the box.
        f.CheckBox1.Checked = True
        Draw()
        Pump(Function() Not f.BackgroundWorker1.IsBusy And Not f.CheckBox1.Checked)
        Assert.Equal("3", f.TextBox4.Text)
        ' Frame 3's high half is in the middle, so the red lies between 35% and 65% of the width.
        Assert.True(Count(f.PictureBoxA.Image, 0.35, 0.65, Red) > 1000)
        ' Indeterminate cycles through the frames: the worker is still busy after 1.5 s and stops
        ' only on Button_stop.
        f.CheckBox1.CheckState = CheckState.Indeterminate
        f.Button_draw.PerformClick()
        Pump(Function() False, 1500)
        Assert.True(f.BackgroundWorker1.IsBusy)
        f.Button_stop.PerformClick()
        Pump(Function() Not f.BackgroundWorker1.IsBusy)
        Assert.False(f.BackgroundWorker1.IsBusy)
        Assert.True(f.Button_draw.Enabled)
    End Sub

    <Fact>
    Sub Text_buttons_show_the_data_and_overlay_files()
        f.TextBox1a.Text = data
        ' The text button shows the data file as read and widens the window to 1200 to make room
        ' for it.
        f.Button1a.PerformClick()
        Assert.Equal(IO.File.ReadAllText(data), f.TextBox3.Text)
        Assert.Equal(1200, f.Width)
        f.TextBox6a.Text = Path.Combine(dir, "none.out")
        f.Button3a.PerformClick()
        Assert.Equal("", f.TextBox3.Text)
    End Sub

    <Fact>
    Sub A_dragged_rectangle_is_selected_and_integrated()
        Draw()
        ' A left drag from (100, 50) to (300, 150) gives a corner of 100, 50 and a size of 200 by
        ' 100.
        Raise(f.PictureBoxA, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 100, 50, 0))
        Raise(f.PictureBoxA, "MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 300, 150, 0))
        Assert.Equal({"100", "50", "200", "100"}, {f.TextBoxP1.Text, f.TextBoxP2.Text, f.TextBoxP3.Text, f.TextBoxP4.Text})
        ' A zero width sums the whole frame: six ones.
        f.TextBoxP3.Text = "0"
        f.Button11.PerformClick()
        Assert.Equal("6.000e+0", f.TextBox2.Text)
    End Sub

    <Fact>
    Sub Print_puts_the_chosen_picture_on_the_page()
        Draw()
        ' The preview controller keeps each printed page as an image instead of sending it to a
        ' printer.
        Dim pages As New PreviewPrintController
        f.PrintDocument1.PrintController = pages
        f.Button7.PerformClick()
        Using b As New Bitmap(pages.GetPreviewPageInfo()(0).Image)
            Assert.True(Count(b, 0, 1, Red) > 100)
        End Using
    End Sub

    <Fact>
    Sub Duplicate_opens_a_window_with_the_picture()
        Draw()
        f.Button1.PerformClick()
        Dim dup = Application.OpenForms.OfType(Of Form2).Single()
        Assert.Equal("Picture A-1", dup.Text)
        ' The duplicate window holds the very same image object, not a copy of it.
        Assert.Same(f.PictureBoxA.Image, dup.PictureBox1.Image)
    End Sub

    <Fact>
    Sub Button3_hides_and_shows_the_control_column()
        ' Button3 hides the control column by moving the picture panel to 0 and showing t; a
        ' second press puts the panel back at 400 and shows u.
        f.Button3.PerformClick()
        Assert.Equal("t", f.Button3.Text)
        Assert.Equal(0, f.Panel_P.Left)
        f.Button3.PerformClick()
        Assert.Equal("u", f.Button3.Text)
        Assert.Equal(400, f.Panel_P.Left)
    End Sub

    <Fact>
    Sub Exit_saves_the_settings_that_the_next_start_and_Load_restore()
        f.TextBox1a.Text = data
        f.TextBox_xa.Text = "x-dist"
        f.Button_exit.PerformClick()
        Assert.True(f.IsDisposed)
        Dim lines = IO.File.ReadAllLines(exePth)
        Assert.Equal(74, lines.Length)
        ' The old instance is disposed, so the default instance is built anew; Show runs Load,
        ' which reads the saved settings back.
        Dim g = Wscnt.My.MyProject.Forms.Form1
        g.Show()
        Assert.Equal(data, g.TextBox1a.Text)
        Assert.Equal("x-dist", g.TextBox_xa.Text)
        ' Button6 loads a chosen settings file.
        lines(22) = "x-chosen"
        IO.File.WriteAllLines(Path.Combine(dir, "wscnt_b.pth"), lines)
        Using Answer(Path.Combine(dir, "wscnt_b.pth"))
            g.Button6.PerformClick()
        End Using
        Assert.Equal("x-chosen", g.TextBox_xa.Text)
    End Sub

    <Fact>
    Sub Language_buttons_switch_messages_and_tooltips()
        ' The J and E buttons change msg_1 and the Draw button's tooltip together, and choosing
        ' one unchecks the other.
        f.RadioButton_J.Checked = True
        Assert.Equal("指定ファイルを描画します。", f.msg_1)
        Assert.Equal("指定ファイルを描画します。", f.ToolTip1.GetToolTip(f.Button_draw))
        f.RadioButton_E.Checked = True
        Assert.Equal("Draws the specified file.", f.msg_1)
        Assert.Equal("Draws the specified file.", f.ToolTip1.GetToolTip(f.Button_draw))
        Assert.False(f.RadioButton_J.Checked)
    End Sub

    <Fact>
    Sub Editor_adds_pasted_rows_under_a_header_and_saves_a_drawable_file()
        f.Button4.PerformClick()
        Dim ed = Wscnt.My.MyProject.Forms.Form3
        Assert.True(ed.Visible)
        ' Three pasted rows of four values. Add puts a header of 4 columns by 3 rows above them,
        ' each field right-aligned in ten characters.
        ed.TextBox1.Text = "0 0 1 1" & vbCrLf & "0 0 1 1" & vbCrLf & "0 0 1 1"
        ed.Add.PerformClick()
        Assert.Equal("         4         3       1.0       1.0         0         0", ed.ListBox1.Items(0))
        Assert.Equal(4, ed.ListBox1.Items.Count)
        ' Remove takes the selected rows alone.
        Dim rows = ed.ListBox1.Items.Cast(Of String).ToArray()
        ' A copy of the first data row is added at the end. Remove, with items 3 and 4 selected,
        ' takes just those two; the equal text at item 1 stays.
        ed.ListBox1.Items.Add(rows(1))
        ed.ListBox1.SetSelected(3, True) : ed.ListBox1.SetSelected(4, True)
        ed.Rm.PerformClick()
        Assert.Equal(rows.Take(3), ed.ListBox1.Items.Cast(Of String))
        ' A click on the header selects its block, rows shorter than 10 characters included.
        Dim p = ed.ListBox1.GetItemRectangle(0).Location + New Size(2, 2)
        For Each ev In {"MouseDown", "MouseUp"}
            Raise(ed.ListBox1, ev, New MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0))
        Next
        ' The header plus its two rows, which are only seven characters long.
        Assert.Equal(3, ed.ListBox1.SelectedItems.Count)
        Dim saved = Path.Combine(dir, "i_xe.out")
        Using Answer(saved)
            ed.Save.PerformClick()
        End Using
        Assert.Equal("c", IO.File.ReadAllLines(saved).Last())
        ' The end line goes into the file only: the list stays as it was, so a later Save writes it once.
        Assert.Equal(rows.Take(3), ed.ListBox1.Items.Cast(Of String))
        Draw(saved)
        ' Rows 0 0 1 1 put the high half on the right, so the saved file draws red there.
        Assert.True(Count(f.PictureBoxA.Image, 0.6, 1, Red) > 1000)
    End Sub
End Class
