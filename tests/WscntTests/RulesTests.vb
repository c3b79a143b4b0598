Imports System.Drawing
Imports Wscnt

' The rules Form1's jobs rest on: the *.out reader's frames and end marker, the overlays, the
' origin of set c, Draw's buttons and the editor's count, through Form1's default instance.
Public Class RulesTests
    Implements IDisposable

    ''' <summary>
    ''' Every test in this class shares this folder and its one data file; Dispose deletes the
    ''' folder along with whatever a test wrote there.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "wscntrules")
    Private ReadOnly data As String = Path.Combine(dir, "i_xy.out")
    ''' <summary>
    ''' The settings file beside the test assembly is deleted on the way in and on the way out, so
    ''' Form1 never starts a test with settings saved by an earlier one.
    ''' </summary>
    Private ReadOnly exePth As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "wscnt.pth")
    Private ReadOnly f As Form1

    Sub New()
        Directory.CreateDirectory(dir)
        File.Delete(exePth)
        ' This is Form1's default instance. Once Dispose has closed it, the next access builds a
        ' fresh form, so each test gets its own Load. DoEvents lets the queued messages run before
        ' the test drives the controls.
        f = Wscnt.My.MyProject.Forms.Form1
        f.Show()
        Application.DoEvents()
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        ' Forms are closed newest first. The loop walks a copied array because closing a form
        ' removes it from OpenForms.
        For Each w In Application.OpenForms.Cast(Of Form).Reverse().ToArray()
            w.Close()
        Next
        Directory.Delete(dir, True)
        File.Delete(exePth)
    End Sub

    ''' <summary>
    ''' Each header gives three columns by two rows. F2's two extra fields, 1 and 0.1, scale its
    ''' values; F1's 0 0 leave them as written.
    ''' </summary>
    Private Const F1 As String = "3 2 2.0 1.0 0 0" & vbLf & "0.0 0.5 1.0" & vbLf & "0.2 0.7 0.9" & vbLf
    Private Const F2 As String = "3 2 2.0 1.0 1 0.1" & vbLf & "0.5 0.0 0.0" & vbLf & "0.0 0.0 0.2" & vbLf

    ''' <summary>
    ''' Puts the file and the wanted frame in Form1's boxes and presses Draw. The form may write
    ''' back into TextBox4 the frame it actually drew.
    ''' </summary>
    Private Sub Draw(frame As String)
        f.TextBox1a.Text = data
        f.TextBox4.Text = frame
        f.Button_draw.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Samples every second pixel in each direction, so a count is about a quarter of the matching
    ''' pixels, and the thresholds below are in these sampled units.
    ''' </summary>
    Private Function Count(img As Image, test As Func(Of Color, Boolean)) As Integer
        Dim b = DirectCast(img, Bitmap), n = 0
        For x = 0 To b.Width - 1 Step 2
            For y = 0 To b.Height - 1 Step 2
                If test(b.GetPixel(x, y)) Then n += 1
            Next
        Next
        Return n
    End Function

    <Fact>
    Sub A_finished_file_holds_its_frames_and_a_later_frame_is_cut_to_the_last()
        ' Frame 2's values are (v + 0.1) * 10^1; a request for frame 5 shows frame 2.
        IO.File.WriteAllText(data, F1 & F2 & "c" & vbLf)
        ' Frame 2's largest value 0.5 becomes (0.5 + 0.1) * 10 = 6.0, shown as 6.000e+00. Frame 5
        ' is cut back to 2 because the end marker closes the file.
        Draw("5")
        Assert.Equal("2", f.TextBox4.Text)
        Assert.Equal("6.000e+00", f.TextBox2_a.Text)
        Assert.NotNull(f.PictureBoxA.Image)
    End Sub

    <Fact>
    Sub A_file_without_end_marker_is_still_written_and_Draw_waits_for_the_frame()
        IO.File.WriteAllText(data, F1 & F2)
        ' Frame 3 is appended a second after Draw starts, so Draw must wait for it rather than cut
        ' the request back to 2. Its header has no scale fields, so 0.4 is shown as it stands.
        ' Wait makes sure the append has finished before the asserts.
        Dim writer = Threading.Tasks.Task.Run(Sub()
                                                  Threading.Thread.Sleep(1000)
                                                  IO.File.AppendAllText(data, "3 2 2.0 1.0" & vbLf & "0.3 0.3 0.3" & vbLf & "0.3 0.3 0.4" & vbLf)
                                              End Sub)
        Draw("3")
        writer.Wait()
        Assert.Equal("3", f.TextBox4.Text)
        Assert.Equal("4.000e-01", f.TextBox2_a.Text)
    End Sub

    <Fact>
    Sub Checking_an_overlay_box_picks_its_set_and_keeps_the_frame_link()
        ' Checking set b's overlay box also makes b the chosen set: its label takes the pink that
        ' marks the chosen set, and its overlay box turns yellow.
        f.CheckBox6b.Checked = True
        Assert.Equal(Color.FromArgb(255, 192, 192), f.Label1b.BackColor)
        Assert.Equal(Color.LemonChiffon.ToArgb(), f.TextBox6b.BackColor.ToArgb())
        f.CheckBox5b.Checked = True
        Assert.True(f.CheckBox5b.Checked)
    End Sub

    <Fact>
    Sub A_yellow_overlay_draws_yellow_lines()
        IO.File.WriteAllText(data, F1 & "c" & vbLf)
        ' A white-to-black map has no yellow, so any yellow counted comes only from the overlay
        ' lines.
        f.RadioButton5.Checked = True         'white to black: no yellow of its own
        f.ComboBox1.Text = "Yellow"
        f.TextBox6a.Text = data
        f.CheckBox6a.Checked = True
        Draw("1")
        Assert.True(Count(f.PictureBoxA.Image, Function(c) c.R > 200 And c.G > 200 And c.B < 80) > 20)
    End Sub

    ' Draw on this thread; when it has not come back after 5 s, unstick ends the wait.
    Private Function Drawn(frame As String, unstick As Action) As Boolean
        ' done tells the watchdog that Draw has returned. The watchdog waits up to 5000 ms and
        ' calls unstick only when that time runs out.
        Dim done = False
        Dim dog = Threading.Tasks.Task.Run(Sub() If Not Threading.SpinWait.SpinUntil(Function() done, 5000) Then unstick())
        Try
            Draw(frame)
        Catch ex As Threading.ThreadAbortException
            Threading.Thread.ResetAbort()
        End Try
        done = True
        dog.Wait()
        Return f.Button_draw.Enabled
    End Function

    <Fact>
    Sub A_header_of_under_two_values_ends_Draw_and_leaves_a_comparison_out()
        Dim t = Threading.Thread.CurrentThread, cmp = Path.Combine(dir, "cmp.out")
        ' A header holding one value. If Draw hangs on it, the watchdog aborts this thread after 5
        ' s.
        IO.File.WriteAllText(data, "3" & vbLf & "c" & vbLf)
        Assert.True(Drawn("1", AddressOf t.Abort))
        IO.File.WriteAllText(data, F1 & "c" & vbLf)
        IO.File.WriteAllText(cmp, "3" & vbLf & "c" & vbLf)
        f.RadioButton5.Checked = True
        f.ComboBox1.Text = "Yellow"
        f.TextBox6a.Text = cmp
        f.CheckBox6a.Checked = True
        ' If Draw waited on the bad comparison header, unstick would rewrite cmp as a good frame
        ' and yellow lines would then be drawn. Zero yellow shows the comparison was left out, not
        ' waited for.
        Assert.True(Drawn("1", Sub() IO.File.WriteAllText(cmp, F1 & "c" & vbLf)))
        Assert.Equal(0, Count(f.PictureBoxA.Image, Function(c) c.R > 200 And c.G > 200 And c.B < 80))
    End Sub

    <Fact>
    Sub A_cleared_page_box_is_not_carried_to_its_overlay_page()
        Dim shown = {f.CheckBox6a, f.CheckBox6b, f.CheckBox6c}, ahead = {f.CheckBox5a, f.CheckBox5b, f.CheckBox5c}
        For i = 0 To 2
            shown(i).Checked = True
            ahead(i).CheckState = CheckState.Indeterminate
            Dim page = {f.TextBox4a, f.TextBox4b, f.TextBox4c}(i), overlay = {f.TextBox7a, f.TextBox7b, f.TextBox7c}(i)
            ' While the page box is empty, a value typed into the overlay page box stays as typed.
            page.Text = ""
            overlay.Text = "3"
            Assert.Equal("3", overlay.Text)
            ' Once the page box holds a number, the linked overlay page runs one ahead of it: 4
            ' gives 5.
            page.Text = "4"
            Assert.Equal("5", overlay.Text)
        Next
    End Sub

    <Fact>
    Sub Set_c_places_its_origin_as_set_a_does()
        IO.File.WriteAllText(data, F1 & "c" & vbLf)
        ' Set a's y box is put in the Indeterminate state; set c gets the same state below, and
        ' the two PNG images must then match byte for byte.
        f.CheckBox4ya.CheckState = CheckState.Indeterminate
        Draw("1")
        Dim a As New IO.MemoryStream
        f.PictureBoxA.Image.Save(a, Imaging.ImageFormat.Png)
        ' Label has no PerformClick, so its protected OnClick is called through reflection to make
        ' c the chosen set.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.Label1c, {EventArgs.Empty})
        f.TextBox1c.Text = data
        f.CheckBox4yc.CheckState = CheckState.Indeterminate
        f.Button_draw.PerformClick()
        Dim c As New IO.MemoryStream
        f.PictureBoxC.Image.Save(c, Imaging.ImageFormat.Png)
        Assert.Equal(a.ToArray(), c.ToArray())
    End Sub

    <Fact>
    Sub Draw_enables_its_buttons_again_after_a_frame_too_narrow_to_draw()
        ' A header of one column by two rows, with one value in each row.
        IO.File.WriteAllText(data, "1 2" & vbLf & "0.5" & vbLf & "0.5" & vbLf & "c" & vbLf)
        Draw("1")
        Assert.True(f.Button_draw.Enabled And f.Button_exit.Enabled)
    End Sub

    <Fact>
    Sub Editor_counts_values_not_the_gaps_between_them()
        f.Button4.PerformClick()
        Dim ed = Wscnt.My.MyProject.Forms.Form3
        ' Values are separated by runs of three spaces; the count must be three per row, not the
        ' number of gaps.
        ed.TextBox1.Text = "1   2   3" & vbCrLf & "4   5   6"
        ed.Add.PerformClick()
        Assert.Equal("3", ed.TextBox_nx.Text)
        Assert.Equal(3, ed.ListBox1.Items.Count)
    End Sub
End Class

' Wscnt started as Wsems starts it: "wscnt.exe mode [start frame] [tick step] [overlay lines]",
' with its fixed files in its own folder. The settings its Draw writes there show what the mode
' filled in; the next start restores them.
Public Class CommandLineTests
    Implements IDisposable

    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "wscntcli")
    ''' <summary>
    ''' The settings file sits next to the copied wscnt.exe, in the folder the program is run from.
    ''' </summary>
    Private ReadOnly pth As String = Path.Combine(dir, "wscnt.pth")

    Sub New()
        Directory.CreateDirectory(dir)
        File.Delete(pth)
        ' Copies each DLL, and each file whose name begins with wscnt.exe, from the test output
        ' into this folder so the program runs there.
        For Each p In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
            If p.EndsWith(".dll") Or Path.GetFileName(p).StartsWith("wscnt.exe") Then File.Copy(p, Path.Combine(dir, Path.GetFileName(p)), True)
        Next
        ' One 4x3 frame with a four-field header; each of the three files holds it twice, then the
        ' end marker.
        Dim frame = "4 3 4.0 3.0" & vbLf & "0 0 1 1" & vbLf & "0 1 1 0" & vbLf & "1 1 0 0" & vbLf
        For Each n In {"i_z135", "a_z135", "m_z135"}
            IO.File.WriteAllText(Path.Combine(dir, n & ".out"), frame & frame & "c" & vbLf)
        Next
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(dir, True)
    End Sub

    ' Runs wscnt.exe with the arguments until done() holds for its wscnt.pth, then ends it.
    Private Function Run(args As String, done As Func(Of String(), Boolean)) As String()
        Dim p = Process.Start(New ProcessStartInfo("mono", "wscnt.exe " & args) With {.WorkingDirectory = dir, .UseShellExecute = False})
        Dim lines As String() = {}, t = Environment.TickCount
        Try
            ' Polls every 300 ms for up to 60 s. An IOException while the program is still writing
            ' is ignored, and the next round reads the file again.
            Do Until Environment.TickCount - t > 60000
                Threading.Thread.Sleep(300)
                Try
                    lines = IO.File.ReadAllLines(pth, System.Text.Encoding.GetEncoding("shift_jis"))
                Catch ex As IOException
                End Try
                ' done is tried only on a complete settings file of 74 lines. On timeout, the last
                ' lines read are returned and the asserts decide.
                If lines.Length = 74 AndAlso done(lines) Then Exit Do
            Loop
            Return lines
        Finally
            ' The program is killed whatever happened, then waited for so that Dispose can delete
            ' the folder.
            p.Kill()
            p.WaitForExit()
        End Try
    End Function

    ' Strongly coloured pixels on the screen (every 4th in each direction): the colour map.
    Private Function Colour() As Integer
        ' Counts sampled screen pixels whose strongest and weakest channels differ by more than
        ' 150. Greys, white and black have a spread of 0 and never count.
        Dim r = Screen.PrimaryScreen.Bounds, n = 0
        Using b As New Bitmap(r.Width, r.Height), g = Graphics.FromImage(b)
            g.CopyFromScreen(0, 0, 0, 0, r.Size)
            For x = 0 To r.Width - 1 Step 4
                For y = 0 To r.Height - 1 Step 4
                    Dim c = b.GetPixel(x, y)
                    If Math.Max(c.R, Math.Max(c.G, c.B)) - Math.Min(c.R, Math.Min(c.G, c.B)) > 150 Then n += 1
                Next
            Next
        End Using
        Return n
    End Function

    <Fact>
    Sub A_mode_fills_the_sets_keeps_a_fine_tick_step_and_draws()
        Dim n = 0
        ' The arguments are mode i_z135, start frame 0, tick step 0.5 and 4 overlay lines. done
        ' holds once more than 5000 sampled screen pixels are strongly coloured, meaning the map
        ' is on screen.
        Dim lines = Run("i_z135 0 0.5 4", Function(l)
                                              n = Colour()
                                              Return n > 5000
                                          End Function)
        Assert.True(n > 5000)
        Assert.Equal(dir & "\i_z135.out", lines(11))      'set a
        Assert.Equal(dir & "\a_z135.out", lines(23))      'set b
        Assert.Equal(dir & "\m_z135.out", lines(47))      'set a's overlay
        Assert.Equal({"0.5", "0.5", "1"}, {lines(12), lines(18), lines(20)}) 'step y, step x, decimals
        Assert.Equal("5", lines(50))                      'overlay lines 4 + 1
        ' Without the numbers the restored step and lines stay, and the decimals fall to 0.
        lines = Run("i_z135", Function(l) l(20) = "0")
        Assert.Equal({"0.5", "0.5", "0", "5"}, {lines(12), lines(18), lines(20), lines(50)})
    End Sub
End Class
