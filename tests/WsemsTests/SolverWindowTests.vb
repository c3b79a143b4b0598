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

    ' Form1 as the program starts it, a structure of two materials and four layers (one "c", one
    ' kl=2), the solver k chosen, then Next.
    Private Function Open(k As Integer) As Form
        f.Show()
        f.ListBox1.SelectedIndex = k
        f.TextBox_A1.Text = "10.0" : f.TextBox_A2.Text = "0.0" : f.TextBox_A3.Text = "0.1" : f.TextBox_A4.Text = "0.05"
        Rows(f.HScrolledListBox_M, "   1               0       1.0       0.0       0.0", "   2               0       1.5       0.0       0.0")
        Rows(f.HScrolledListBox_L, "   1            1    9     0.0      0.00      0.00      2.00      2.00      0.00      0.00       0.0")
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
    Private Function Wscnt() As String
        For Each p As Process In Process.GetProcesses()
            Dim c As String = ""
            Try
                c = File.ReadAllText("/proc/" & p.Id & "/cmdline").Replace(vbNullChar, " ")
            Catch ex As Exception
            End Try
            If c.Contains(dir) And c.Contains("wscnt.exe") Then p.Kill() : Return c.Substring(c.IndexOf("wscnt.exe") + 9).Trim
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
            CType(w.Controls.Find("Run", True)(0), Button).PerformClick()
            Assert.True((DateTime.Now - t0).TotalSeconds > 1.4)
            Assert.Matches("^\d+ s$", f.TextBox1.Text)
            ' A1 = 10 against sumtk = 2.5: 10 / 3 rounds down to the step 2; kuse = 2 materials.
            Assert.Equal(Names(k) & "_xz 2 2", Wscnt())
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
            Assert.Equal(File.ReadAllText(Path.Combine(dir, Names(k) & ".dat")), File.ReadAllText(Path.Combine(dir, fn)).TrimEnd())
            Scramble(w, Marks(k))
            Using Answer(fn)
                CType(w.Controls.Find("Transfer", True)(0), Button).PerformClick()
            End Using
            Assert.Equal(Marks(k), Now(w, Marks(k)))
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
        ' Form4's outputs from item 3 on can be drawn.
        Dim w4 As Form = Open(2)
        File.WriteAllText(Path.Combine(dir, "i_xy.out"), "1 1 1.0 1.0 0 0")
        fm.Form4.ListBox2.SelectedIndex = 3
        Raise(fm.Form4.ListBox2, "DoubleClick")
        Assert.Equal(Module1.msg4_t03, fm.Form9.TextBox1.Text)
        Assert.True(fm.Form9.Button4.Visible)
        fm.Form4.Button_Return.PerformClick()
    End Sub

    <Fact>
    Sub Sequence_opens_Form8_on_the_chosen_solver()
        For k = 0 To 2
            Dim w As Form = Open(k)
            CType(w.Controls.Find("Serial", True)(0), Button).PerformClick()
            Assert.True(fm.Form8.Visible)
            Assert.Equal(k, fm.Form8.ListBox1.SelectedIndex)
            Assert.True(fm.Form8.RadioButton_nothing.Checked)
            fm.Form8.Hide()
            CType(w.Controls.Find("Button_Return", True)(0), Button).PerformClick()
        Next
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
End Class
