Imports Wsems

' Form8 (Sequence), opened as the user opens it: Form1 -> Next -> Form2 -> Sequence.
Public Class SequenceTests
    ''' <summary>
    ''' Default instances, so the Sequence window driven here is the same one that Form2's Serial
    ''' button opens.
    ''' </summary>
    Private ReadOnly f1 As Form1 = Wsems.My.MyProject.Forms.Form1
    Private ReadOnly f8 As Form8 = Wsems.My.MyProject.Forms.Form8
    ''' <summary>
    ''' Save's output folder. Open deletes it so the asserts see only what Save wrote.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "seqtest")

    ' wsf.dat as Form2's Run writes it (parameter lines cut short), with sa0 built from Form1's lists.
    Private Function Open() As String()
        f1.Show()
        ' One material, no L or F rows, and B rows with a c between layer 1 and layer 3.
        f1.HScrolledListBox_M.Items.Clear() : f1.HScrolledListBox_M.Items.Add("   1        SiO2   0       1.5       0.0       0.0")
        f1.HScrolledListBox_L.Items.Clear()
        f1.HScrolledListBox_F.Items.Clear()
        f1.HScrolledListBox_B.Items.Clear() : f1.HScrolledListBox_B.Items.AddRange({"   1   0   1   0     0.40", "c", "   3   0   1   0     0.60"})
        Module1.Sa_check()
        ' Three header and parameter lines, then sa0. The returned lines are the expected file
        ' before any change.
        Dim s() As String = ("** wsf.dat" & vbCrLf & "*      Lam(um)    th(deg)   fi(deg)   gm(deg)" & vbCrLf &
            "       0.5       0.0       0.0       0.0" & vbCrLf & Module1.sa0).Split({vbCrLf}, StringSplitOptions.None)
        File.WriteAllText(Module1.CurDir() & "\wsf.dat", Join(s, vbCrLf))
        f1.ListBox1.SelectedIndex = 0
        f1.Button_next.PerformClick()
        Wsems.My.MyProject.Forms.Form2.Serial.PerformClick()
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
        Return s
    End Function

    ' Presses Enter in the folder box.
    Private Sub Enter()
        ' Raises Enter through TextBox's protected OnKeyDown, which is how the folder box is
        ' confirmed.
        GetType(TextBox).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f8.TextBox3, {New KeyEventArgs(Keys.Enter)})
    End Sub

    <Fact>
    Sub Convert_steps_the_layer_thickness_and_Save_writes_the_files()
        Dim s() As String = Open()
        f8.RadioButton_tk.Checked = True
        f8.TextBox_tk.Text = "3"
        ' Layer 3, a blank start, a step of -0.25 and two files.
        f8.TextBox1.Text = "" : f8.TextBox2.Text = "-0.25" : f8.NumericUpDown1.Value = 2
        f8.Convert.PerformClick()
        ' A blank box counts as 0.
        Assert.Equal({"wsf_tk0.0.dat", "wsf_tk-0.25.dat"}, f8.ListBox_name.Items.Cast(Of String).ToArray())
        f8.TextBox1.Text = "0.8"
        f8.Convert.PerformClick()
        ' Starting from 0.8, the second value is 0.8 - 0.25 = 0.55.
        Assert.Equal({"wsf_tk0.8.dat", "wsf_tk0.55.dat"}, f8.ListBox_name.Items.Cast(Of String).ToArray())
        f8.TextBox3.Text = dir : Enter()
        f8.Save.PerformClick()
        ' Only layer 3's tk (columns 16-24) changes.
        Dim i As Integer = Array.IndexOf(s, "   3   0   1   0     0.60")
        ' The saved file must equal wsf.dat with layer 3's 0.60 replaced by 0.55.
        s(i) = "   3   0   1   0     0.55"
        Assert.Equal(s, File.ReadAllLines(Path.Combine(dir, "wsf_tk0.55.dat")))
    End Sub

    <Fact>
    Sub Save_writes_nothing_until_the_folder_is_confirmed_with_Enter()
        Open()
        ' dir & "x" is confirmed with Enter, then dir is typed without Enter. Save then writes
        ' into neither folder.
        f8.TextBox3.Text = dir & "x" : Enter()
        f8.TextBox3.Text = dir                                     'typed again, no Enter
        Dim t As New Timer With {.Interval = 300}                  'closes the msg8_c02 box
        AddHandler t.Tick, Sub()
                               For Each w As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If w.Modal Then w.Close()
                               Next
                           End Sub
        t.Start()
        f8.Save.PerformClick()
        t.Dispose()
        Assert.False(Directory.Exists(dir) OrElse Directory.Exists(dir & "x"))
    End Sub
End Class
