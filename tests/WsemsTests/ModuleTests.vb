Imports Wsems

' Module1's structure checks on Form1's lists, filled with rows as Form1's readers expect them.
Public Class ModuleTests
    Private ReadOnly f As Form1 = Wsems.My.MyProject.Forms.Form1

    ' M: -SiO2 (dispersive) and SiO2. L: one row. F: kf km kr kd kt. B: kb kl km kp tk kf...
    Private Sub Fill(b() As String, fr() As String)
        Rows(f.HScrolledListBox_M, "   1       -SiO2   1       1.0       0.0       0.0", "   2        SiO2   0       1.5       0.0       0.0")
        Rows(f.HScrolledListBox_L, "   1            0    0     0.0")
        Rows(f.HScrolledListBox_F, fr)
        Rows(f.HScrolledListBox_B, b)
    End Sub

    Private Sub Rows(lb As ListBox, ParamArray r() As String)
        lb.Items.Clear() : lb.Items.AddRange(r)
    End Sub

    Private Function Items(lb As ListBox) As String()
        Return lb.Items.Cast(Of String).ToArray()
    End Function

    ' Closes the message a failed check shows, so the test doesn't wait for a click.
    Private Function CloseMessages() As Timer
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each w As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If w.Modal Then w.Close()
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    <Fact>
    Sub Checks_renumber_rows_and_mark_references_out_of_range()
        Fill({"   9   0   1   0     0.40    1    2", "   2   0   3   0     0.60    1", "c", "   4   0   2   0     1.00    1    4"},
             {"   1    2    1  0    3", "   2    3    0  0    1", "   3    1    2  0    1"})
        Module1.Check_M() : Module1.Check_B() : Module1.Check_F() : Module1.Check_L()
        Assert.Equal({"   1   0   1   0     0.40    1    2", "   2M  0   3   0     0.60    1", "c", "   4F  0   2   0     1.00    1    4"},
                     Items(f.HScrolledListBox_B))
        Assert.Equal({"   1    2    1  0    3", "   2M   3    0  0    1", "   3R   1    2  0    1"}, Items(f.HScrolledListBox_F))
        ' Putting a missing row back clears the code.
        f.HScrolledListBox_L.Items.Add("   2            0    0     0.0")
        Module1.Check_F()
        Assert.Equal("   3    1    2  0    1", f.HScrolledListBox_F.Items(2))
    End Sub

    <Fact>
    Sub Sa_check_rejects_a_marked_structure_and_builds_sa0_from_a_good_one()
        Fill({"   1   0   1   0     0.40    1", "   2M  0   3   0     0.60    1"}, {"   1    2    1  0    3"})
        Using CloseMessages()
            Module1.Sa_check()
        End Using
        Assert.Equal(1, Module1.kst)

        Fill({"   1   0   1   0     0.40    1", "c", "   3   0   2   0     0.60    1"}, {"   1    2    1  0    3"})
        Module1.Sa_check()
        Assert.Equal(0, Module1.kst)
        Assert.Equal(1.0!, Module1.sumtk, 4)
        Assert.Equal(1, Module1.kdsp)
        Assert.Equal(2, Module1.kuse)
        ' Read back as Form1's Transfer reads it: header, M rows to "*", L rows, F rows, B rows.
        Dim s() As String = Module1.sa0.Split({vbCrLf}, StringSplitOptions.None), i As Integer = 1
        For Each lb As ListBox In {f.HScrolledListBox_M, f.HScrolledListBox_L, f.HScrolledListBox_F}
            Dim r As New List(Of String)
            Do While Not s(i).StartsWith("*") : r.Add(s(i)) : i += 1 : Loop
            Assert.Equal(Items(lb), r.ToArray())
            i += 1
        Next
        Assert.Equal(Items(f.HScrolledListBox_B), s.Skip(i).ToArray())
    End Sub
End Class
