Imports System.Reflection
Imports Wsems

' The solver windows (Form2 wsf, Form3 wsr, Form4 wsb) reached through Form1's Next, and the
' nk.dat / sub.dat editors (Form5, Form6) reached through Form1's nk.dat and sub.dat buttons. The
' stand-in solvers, ems.exe, afm.exe and wscnt.exe stand in Wsems' folder and run for real.
Public Class SolverWindowTests
    Private ReadOnly fm As Wsems.My.MyProject.MyForms = Wsems.My.MyProject.Forms
    Private ReadOnly f As Form1 = fm.Form1
    Private ReadOnly dir As String = Module1.CurDir()
    Private ReadOnly said As New List(Of String)
    Private Shared ReadOnly Names() As String = {"wsf", "wsr", "wsb"}
    ' Values that differ from the windows' defaults: kot/ity (Form2), kot/ity (Form3), ncy/ity/kap/dfc (Form4).
    Private Shared ReadOnly Marks()() As String = {
        New String() {"NumericUpDown_G8=2", "ListBox_G9=3", "TextBox_I1=0.63"},
        New String() {"NumericUpDown_G5=2", "ListBox_G6=2", "TextBox_I1=0.63"},
        New String() {"NumericUpDown_G1=2", "ListBox_G6=1", "ListBox_Ic=1", "TextBox_Ib=0.25", "TextBox_I1=0.63"}}

    ' Programs Wsems starts by a path with "\" find their assemblies (Stubs.dll) through MONO_PATH.
    Sub New()
        Environment.SetEnvironmentVariable("MONO_PATH", dir)
    End Sub

    ' Form1 as the program starts it, a structure of two materials and four layers (one "c", one
    ' kl=2), the solver k chosen, then Next.
    Private Function Open(k As Integer) As Form
        f.Show()
        f.ListBox1.SelectedIndex = k
        f.TextBox_A1.Text = "15.0" : f.TextBox_A2.Text = "0.0" : f.TextBox_A3.Text = "0.1" : f.TextBox_A4.Text = "0.05"
        Rows(f.HScrolledListBox_M, "   1               0       1.0       0.0       0.0", "   2               0       1.5       0.0       0.0")
        Rows(f.HScrolledListBox_L, "   1            0    0     0.0      0.00      0.00      2.00      2.00      0.00      0.00       0.0")
        Rows(f.HScrolledListBox_F, "   1    2    1  0    1     0.0      0.00      0.00      4.00      4.00      0.00      0.00       0.0       0.0")
        Rows(f.HScrolledListBox_B, "   1   0   1   0     1.00    0", "c", "   3   1   2   0     0.50    1", "   4   2   1   0     1.00    0")
        f.Button_next.PerformClick()
        Return {CType(fm.Form2, Form), fm.Form3, fm.Form4}(k)
    End Function

    Private Shared Sub Rows(lb As ListBox, ParamArray r() As String)
        lb.Items.Clear() : lb.Items.AddRange(r)
    End Sub

    Private Shared Function Items(lb As ListBox) As String()
        Return lb.Items.Cast(Of String).ToArray()
    End Function

    ' "name=value" on a window's controls: the index of a list, the text of the others.
    Private Shared Sub Put(w As Form, vals() As String)
        For Each v In vals
            Dim c As Control = w.Controls.Find(v.Split("="c)(0), True)(0), x As String = v.Split("="c)(1)
            If TypeOf c Is ListBox Then CType(c, ListBox).SelectedIndex = CInt(x) Else c.Text = x
        Next
    End Sub

    Private Shared Function Now(w As Form, vals() As String) As String()
        Return vals.Select(Function(v)
                               Dim c As Control = w.Controls.Find(v.Split("="c)(0), True)(0)
                               Return c.Name & "=" & If(TypeOf c Is ListBox, CStr(CType(c, ListBox).SelectedIndex), c.Text)
                           End Function).ToArray()
    End Function

    Private Shared Sub Scramble(w As Form, vals() As String)
        Put(w, vals.Select(Function(v) v.Split("="c)(0) & If(v.StartsWith("ListBox"), "=0", If(v.StartsWith("Numeric"), "=1", "=0.5"))).ToArray())
    End Sub

    ' Answers each modal window as a user would: a file dialog gets the name typed in, then every
    ' window its default button (OK, Yes). The texts of the messages are kept in said.
    Private Function Answer(Optional name As String = "") As Timer
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each w As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If Not w.Modal Or w.AcceptButton Is Nothing Then Continue For
                                   Dim m = w.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                   If m IsNot Nothing Then said.Add(CStr(m.GetValue(w)))
                                   For Each c In w.Controls.OfType(Of ComboBox).Where(Function(b) b.DropDownStyle = ComboBoxStyle.DropDown)
                                       c.Text = Path.Combine(dir, name)
                                   Next
                                   CType(w.AcceptButton, Button).PerformClick()
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ' Ends the Wscnt that a run or Draw started in Wsems' folder and gives back its arguments.
    Friend Shared Function Wscnt() As String
        For Each p As Process In Process.GetProcesses()
            Dim c As String = ""
            Try
                c = File.ReadAllText("/proc/" & p.Id & "/cmdline").Replace(vbNullChar, " ")
            Catch ex As Exception
            End Try
            If c.Contains(Module1.CurDir()) And c.Contains("wscnt.exe") Then p.Kill() : Return c.Substring(c.IndexOf("wscnt.exe") + 9).Trim
        Next
        Return ""
    End Function

    Private Shared Sub Raise(c As Control, ev As String)
        GetType(Control).GetMethod("On" & ev, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    <Fact>
    Sub Run_waits_for_the_solver_opens_Wscnt_and_the_next_showing_restores_the_run()
        For k = 0 To 2
            Dim w As Form = Open(k), t0 = DateTime.Now
            Put(w, Marks(k))
            ' A value that does not convert stops the run and gives the draw button back.
            Dim s1 As String = f.TextBox_S1.Text
            f.TextBox_S1.Text = "x"
            Assert.Throws(Of InvalidCastException)(Sub() CType(w.Controls.Find("Run", True)(0), Button).PerformClick())
            Assert.True(f.Button_draw.Enabled)
            f.TextBox_S1.Text = s1
            CType(w.Controls.Find("Run", True)(0), Button).PerformClick()
            Assert.True((DateTime.Now - t0).TotalSeconds > 1.4)
            Assert.Matches("^\d+ s$", f.TextBox1.Text)
            ' Wscnt gets <mode> <frame 0> <step> <kuse>: A1 = 15 against sumtk = 2.5 gives the step
            ' 15 / 3 = 5; kuse = 2 materials.
            Assert.Equal(Names(k) & "_xz 0 5 2", Wscnt())
            Dim dat As String = File.ReadAllText(Path.Combine(dir, Names(k) & ".dat"))
            Assert.StartsWith("** " & Names(k) & ".dat", dat)
            Assert.EndsWith(Module1.sa0, dat)
            Assert.True(f.Button_draw.Enabled)
            Scramble(w, Marks(k))
            CType(w.Controls.Find("Button_Return", True)(0), Button).PerformClick()
            Assert.False(w.Visible)
            Assert.True(f.Visible)
            f.Button_next.PerformClick()
            Assert.Equal(Marks(k), Now(w, Marks(k)))
            CType(w.Controls.Find("Button_Return", True)(0), Button).PerformClick()
        Next
    End Sub

    <Fact>
    Sub Save_writes_the_layout_of_Run_and_Transfer_reads_it_back()
        For k = 0 To 2
            Dim w As Form = Open(k), fn As String = Names(k) & "_t.dat"
            File.Delete(Path.Combine(dir, fn))
            Put(w, Marks(k))
            CType(w.Controls.Find("Run", True)(0), Button).PerformClick()
            Wscnt()
            Using Answer(fn)
                CType(w.Controls.Find("Save", True)(0), Button).PerformClick()
            End Using
            ' The dialog left the plane as it was (A2 = 0: xz only).
            Assert.True(CType(w.Controls.Find("RadioButton_xz", True)(0), RadioButton).Checked)
            Assert.Equal(File.ReadAllText(Path.Combine(dir, Names(k) & ".dat")), File.ReadAllText(Path.Combine(dir, fn)).TrimEnd())
            Scramble(w, Marks(k))
            Using Answer(fn)
                CType(w.Controls.Find("Transfer", True)(0), Button).PerformClick()
            End Using
            Assert.Equal(Marks(k), Now(w, Marks(k)))
            ' A value that does not convert stops the save with its message, and nothing is written.
            File.Delete(Path.Combine(dir, fn))
            w.Controls.Find("TextBox_I1", True)(0).Text = "x"
            said.Clear()
            Using Answer(fn)
                CType(w.Controls.Find("Save", True)(0), Button).PerformClick()
            End Using
            Assert.Single(said)
            Assert.False(File.Exists(Path.Combine(dir, fn)))
            Put(w, Marks(k))
            CType(w.Controls.Find("Button_Return", True)(0), Button).PerformClick()
        Next
    End Sub

    ' Sequence: a series of Lam values made from the run's input loads back through Transfer.
    <Fact>
    Sub Sequence_files_load_back_through_Transfer_with_their_values()
        Dim f8 As Form8 = fm.Form8
        For k = 0 To 2
            Dim w As Form = Open(k)
            CType(w.Controls.Find("Run", True)(0), Button).PerformClick()
            Wscnt()
            CType(w.Controls.Find("Serial", True)(0), Button).PerformClick()
            f8.RadioButton_Lam.Checked = True
            f8.TextBox1.Text = "0.6" : f8.TextBox2.Text = "0.05" : f8.NumericUpDown1.Value = 2
            f8.Convert.PerformClick()
            f8.TextBox3.Text = Path.Combine(dir, "seq")
            GetType(TextBox).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f8.TextBox3, {New KeyEventArgs(Keys.Enter)})
            f8.Save.PerformClick()
            f8.Button_Return.PerformClick()
            Using Answer(Path.Combine("seq", Names(k) & "_Lam0.65.dat"))
                CType(w.Controls.Find("Transfer", True)(0), Button).PerformClick()
            End Using
            Assert.Equal("0.65", w.Controls.Find("TextBox_I1", True)(0).Text)
            CType(w.Controls.Find("Button_Return", True)(0), Button).PerformClick()
        Next
    End Sub

    ' kl choice: the chosen row (numbers count the "c" row) gets kl 1; Form2 keeps kl 2 and 3.
    <Fact>
    Sub Kl_choice_marks_the_chosen_layer_and_leaves_c_rows()
        For k = 0 To 2
            Dim w As Form = Open(k)
            CType(w.Controls.Find("NumericUpDown_B1", True)(0), NumericUpDown).Value = 1
            CType(w.Controls.Find("NumericUpDown_B1", True)(0), NumericUpDown).Value = 3
            Assert.Equal({"   1   0   1   0     1.00    0", "c", "   3   1   2   0     0.50    1",
                          "   4   " & If(k = 0, "2", "0") & "   1   0     1.00    0"}, Items(f.HScrolledListBox_B))
            CType(w.Controls.Find("Button_Return", True)(0), Button).PerformClick()
        Next
    End Sub

    ' The viewer: an item double-clicked shows its file of Wsems' folder and its text in Form9.
    <Fact>
    Sub Viewer_shows_the_chosen_file_with_its_text()
        For k = 0 To 2
            Dim w As Form = Open(k), lb As ListBox = CType(w.Controls.Find("ListBox2", True)(0), ListBox)
            File.WriteAllText(Path.Combine(dir, Names(k) & ".dat"), "** " & Names(k))
            lb.SelectedIndex = 0
            Raise(lb, "DoubleClick")
            Assert.True(fm.Form9.Visible)
            Assert.Equal("** " & Names(k), fm.Form9.RichTextBox1.Text)
            Assert.Equal({Module1.msg2_t00, Module1.msg3_t00, Module1.msg4_t00}(k), fm.Form9.TextBox1.Text)
            CType(w.Controls.Find("Button_Return", True)(0), Button).PerformClick()
        Next
        ' Form4's outputs from item 3 on can be drawn; after a shorter view without Draw, Draw is back on Hide's row.
        Open(2)
        File.WriteAllText(Path.Combine(dir, "i_xy.out"), "1 1 1.0 1.0 0 0")
        fm.Form4.ListBox2.SelectedIndex = 1
        Raise(fm.Form4.ListBox2, "DoubleClick")
        fm.Form4.ListBox2.SelectedIndex = 3
        Raise(fm.Form4.ListBox2, "DoubleClick")
        Assert.Equal(Module1.msg4_t03, fm.Form9.TextBox1.Text)
        Assert.True(fm.Form9.Button4.Visible)
        Assert.Equal(fm.Form9.Button1.Top, fm.Form9.Button4.Top)
        Assert.InRange(fm.Form9.Button4.Bottom, 0, fm.Form9.ClientSize.Height)
        fm.Form4.Button_Return.PerformClick()
    End Sub

    <Fact>
    Sub Help_shows_the_text_of_the_field_double_clicked()
        Open(0)
        Raise(fm.Form2.TextBox_I1, "DoubleClick")
        Assert.Equal(Module1.msg2_i01, fm.Form7.TextBox1.Text)
        fm.Form2.Button_Return.PerformClick()
        Open(1)
        Raise(fm.Form3.TextBox_I1, "DoubleClick")
        Assert.Equal(Module1.msg3_i01, fm.Form7.TextBox1.Text)
        fm.Form3.Button_Return.PerformClick()
        Open(2)
        fm.Form4.ListBox_Ic.SelectedIndex = 1
        Raise(fm.Form4.ListBox_Ic, "DoubleClick")
        Assert.Equal(Module1.msg4_i12a, fm.Form7.TextBox1.Text)
        ' The kl help comes on a double-click at the value of the one before.
        Module1.nvalue = CInt(fm.Form4.NumericUpDown_B1.Value)
        Raise(fm.Form4.NumericUpDown_B1, "DoubleClick")
        Assert.Equal(Module1.msg1_b00, fm.Form7.TextBox1.Text)
        Assert.True(fm.Form7.Visible)
        fm.Form4.Button_Return.PerformClick()
        Assert.False(fm.Form7.Visible)
    End Sub

    ' nk.dat: a name line ("**", the name in 8, its row count in 10), then rows of 10-wide values.
    Private ReadOnly Si() As String = {"**      Si         1", "       0.4       5.6       0.4"}

    <Fact>
    Sub Nk_editor_adds_pasted_rows_refuses_bad_names_sorts_copies_removes_and_clears()
        File.WriteAllLines(Path.Combine(dir, "nk.dat"), Si)
        f.Show()
        Raise(f.Button_M2, "Click")
        Dim e5 As Form5 = fm.Form5
        e5.TextBox_name.Text = "Au"
        ' A blank row is left out, and the last row needs no line break.
        e5.TextBox_nk.Text = "0.4" & vbTab & "1.5 2.0" & vbCrLf & vbCrLf & "0.5  1.6   2.1"
        e5.Add_nk.PerformClick()
        Assert.Equal(Si.Concat({"**      Au         2", "       0.4       1.5       2.0", "       0.5       1.6       2.1"}), Items(e5.ListBox_nk))
        said.Clear()
        For Each n In {"", "Au", "Aluminium"}
            e5.TextBox_name.Text = n
            e5.TextBox_nk.Text = "1 1 1" & vbCrLf
            Using Answer()
                e5.Add_nk.PerformClick()
            End Using
        Next
        Assert.Equal({Module1.msg5_c02, Module1.msg5_c03, Module1.msg5_c04}, said)
        e5.Button_sort.PerformClick()
        Assert.Equal({"      Au         2", "      Si         1"}, Items(e5.ListBox1))
        Assert.Equal(Si, Items(e5.ListBox_nk).Skip(3))
        ' A click on a name selects its block for Copy and Rm.
        e5.ListBox1.SelectedIndex = 1
        Raise(e5.ListBox1, "Click")
        e5.Button2.PerformClick()
        Assert.Equal(String.Join(vbCrLf, Si) & vbCrLf, Clipboard.GetText())
        e5.Rm_nk.PerformClick()
        Assert.Equal({"      Au         2"}, Items(e5.ListBox1))
        Assert.Equal(3, e5.ListBox_nk.Items.Count)
        e5.Button_nk2.PerformClick()
        Assert.Empty(e5.ListBox_nk.Items)
        Module1.knk = 0
        Using Answer()
            e5.Return_nk.PerformClick()
        End Using
    End Sub

    <Fact>
    Sub Nk_dat_round_trip_through_save_as_and_open_and_Return_writes_it_for_Form1()
        Dim nk As String = Path.Combine(dir, "nk.dat"), lines() As String = Si.Concat({"**      Au         1", "       0.5       1.6       2.1"}).ToArray()
        File.WriteAllLines(nk, lines)
        File.Delete(Path.Combine(dir, "nk_t.dat"))
        Open(0).Hide() ' Form1's structure as Open sets it
        f.Show()
        Raise(f.Button_M2, "Click")
        Dim e5 As Form5 = fm.Form5
        Using Answer("nk_t.dat")
            e5.Save.PerformClick()
        End Using
        e5.Button_nk2.PerformClick()
        Using Answer("nk_t.dat")
            e5.Open.PerformClick()
        End Using
        Assert.Equal(lines, Items(e5.ListBox_nk))
        File.Delete(nk)
        said.Clear()
        Using Answer()
            e5.Return_nk.PerformClick()
        End Using
        Assert.Equal({Module1.msg5_c01}, said)
        Assert.Equal(lines, File.ReadAllLines(nk))
        Assert.Equal({"Si", "Au"}, Items(f.ListBox_M2))
        Assert.False(e5.Visible)
    End Sub

    ' sub.dat: a block's first row holds its label in columns 0-4 ("P 007" points, "A   3" from
    ' afm.exe), the rows after it start with five spaces.
    Private ReadOnly P7() As String = {"P 007       0.0       0.0       1.0       0.0       1.0       1.0       0.0       1.0"}

    <Fact>
    Sub Sub_editor_adds_points_and_AFM_blocks_sorts_copies_removes_and_clears()
        File.WriteAllLines(Path.Combine(dir, "sub.dat"), P7)
        f.Show()
        Raise(f.Button_F2, "Click")
        Dim e6 As Form6 = fm.Form6
        e6.RadioButton_sb1.Checked = True
        e6.TextBox_sb1.Text = "9"
        e6.TextBox_sb.Text = "0   0 2 0" & vbTab & "2 2 0 2" & vbCrLf & "0 0 3 0 3 3 0 3"
        e6.Add_sb.PerformClick()
        Assert.Equal(P7.Concat({"P 009" & String.Concat({"0", "0", "2", "0", "2", "2", "0", "2"}.Select(Function(v) v.PadLeft(10))),
                                "     " & String.Concat({"0", "0", "3", "0", "3", "3", "0", "3"}.Select(Function(v) v.PadLeft(10)))}), Items(e6.ListBox_sb))
        ' AFM: dx dy, dz, and rows of heights, turned into a block by afm.exe.
        e6.RadioButton_sb2.Checked = True
        e6.TextBox_sb1.Text = "8"
        e6.TextBox_sb2.Text = "0.1 0.1"
        e6.TextBox_sb3.Text = "0.02"
        e6.TextBox_sb.Text = "0 1 2" & vbCrLf & "1 2 3"
        e6.Add_sb.PerformClick()
        Assert.Equal({"P 007         0", "P 009         1", "A   8         3"}, Items(e6.ListBox1))
        said.Clear()
        e6.TextBox_sb1.Text = "9"
        Using Answer()
            e6.Add_sb.PerformClick()
        End Using
        Assert.Equal({Module1.msg6_c05}, said)
        e6.Button_sort.PerformClick()
        ' Both kinds of block sort by number.
        Assert.Equal({"P 007         0", "A   8         1", "P 009         4"}, Items(e6.ListBox1))
        e6.ListBox1.SelectedIndex = 0
        Raise(e6.ListBox1, "Click")
        e6.Button2.PerformClick()
        Assert.Equal(P7(0) & vbCrLf, Clipboard.GetText())
        e6.Rm_sb.PerformClick()
        Assert.Equal({"A   8         0", "P 009         3"}, Items(e6.ListBox1))
        e6.Button_sb2.PerformClick()
        Assert.Empty(e6.ListBox_sb.Items)
        Module1.ksb = 0
        Using Answer()
            e6.Button_sb.PerformClick()
        End Using
    End Sub

    <Fact>
    Sub Sub_dat_round_trip_Draw_through_ems_and_Wscnt_and_Return_writes_it_for_Form1()
        Dim sb As String = Path.Combine(dir, "sub.dat"), lines() As String = P7.Concat({"     " & P7(0).Substring(5)}).ToArray()
        File.WriteAllLines(sb, lines)
        File.Delete(Path.Combine(dir, "sub_t.dat"))
        Open(0).Hide() ' Form1's structure as Open sets it
        f.Show()
        Raise(f.Button_F2, "Click")
        Dim e6 As Form6 = fm.Form6
        Using Answer("sub_t.dat")
            e6.Save.PerformClick()
        End Using
        e6.Button_sb2.PerformClick()
        Using Answer("sub_t.dat")
            e6.Open.PerformClick()
        End Using
        Assert.Equal(lines, Items(e6.ListBox_sb))
        ' A click on the block list with no block chosen does nothing.
        e6.ListBox1.SelectedIndex = -1
        Raise(e6.ListBox1, "Click")
        ' Draw: the chosen block alone through ems.exe, then Wscnt; sub.dat is left as it was, also
        ' when a size on Form1 does not convert.
        e6.ListBox1.SelectedIndex = 0
        Raise(e6.ListBox1, "Click")
        f.TextBox_A3.Text = "x"
        Assert.Throws(Of InvalidCastException)(Sub() e6.Button_draw.PerformClick())
        Assert.Equal(lines, File.ReadAllLines(sb))
        f.TextBox_A3.Text = "0.1"
        e6.Button_draw.PerformClick()
        Assert.Equal("sub 0 5 " & Module1.kuse, Wscnt())
        Assert.Equal(lines, File.ReadAllLines(sb))
        ' Return saves sub.dat, refills Form1's block lists and tells of an F row (kd 1) whose
        ' block 8 is missing.
        Rows(f.HScrolledListBox_F, "   1    2    1  1    8     0.0      0.00      0.00      4.00      4.00      0.00      0.00       0.0       0.0")
        File.Delete(sb)
        said.Clear()
        Using Answer()
            e6.Button_sb.PerformClick()
        End Using
        Assert.Equal(lines, File.ReadAllLines(sb))
        Assert.Equal({"007"}, Items(f.ListBox_F2))
        Assert.Equal({"007"}, Items(f.ListBox_L2))
        Assert.Equal({Module1.msg6_c01, Module1.msg1_c10}, said)
        Assert.False(e6.Visible)
    End Sub
    ' The step handed to the solver (and on to Wscnt): the larger of the plane's width and the sum
    ' of the layers over 3, rounded down to 10, 5, 2, 1 ... 0.01; Form4 halves it for yz.
    <Fact>
    Sub Run_step_is_a_third_of_the_larger_width_rounded_down_in_1_2_5_steps()
        For Each c In {({"0", "30", "0", "wsf_xz 0 10 2"}), ({"0", "0.18", "0", "wsf_xz 0 0.05 2"}), ({"1", "10", "4.5", "wsr_yz 0 1 2"}),
                       ({"2", "0.18", "0", "wsb_xz 0 0.05 2"}), ({"2", "10", "30", "wsb_yz 0 5 2"})}
            Dim w As Form = Open(CInt(c(0)))
            Rows(f.HScrolledListBox_B, "   1   0   1   0     0.01    0", "   2   0   2   0     0.01    1", "   3   0   1   0     0.01    0")
            f.TextBox_A1.Text = c(1)
            f.TextBox_A2.Text = c(2)
            CType(w.Controls.Find("RadioButton_yz", True)(0), RadioButton).Enabled = True
            CType(w.Controls.Find(If(c(2) = "0", "RadioButton_xz", "RadioButton_yz"), True)(0), RadioButton).Checked = True
            CType(w.Controls.Find("Run", True)(0), Button).PerformClick()
            Assert.Equal(c(3), Wscnt())
            CType(w.Controls.Find("Button_Return", True)(0), Button).PerformClick()
        Next
    End Sub
End Class
